''' <summary>
''' Turns Rhino's crosshair cursor on or off application-wide, not per document.
''' </summary>
Friend NotInheritable Class CursorState
    Friend Shared Sub SetState(value As Boolean)
        Rhino.ApplicationSettings.AppearanceSettings.ShowCrosshairs = value
    End Sub
End Class
