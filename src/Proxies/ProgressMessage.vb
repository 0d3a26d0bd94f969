''' <summary>
''' Shows or hides the application status bar according to value.
''' </summary>
Friend NotInheritable Class ProgressMessage
    Friend Shared Sub SetMessage(value As Boolean)
        Rhino.ApplicationSettings.AppearanceSettings.ShowStatusBar = value
    End Sub
End Class
