''' <summary>
''' Sets the settings' UpdateGirths flag to the given value and does nothing else.
''' </summary>
Friend NotInheritable Class ObjectMarker
    Friend Shared Sub Mark(o As DocumentSettings, value As Boolean)
        o.UpdateGirths = value
    End Sub
End Class
