''' <summary>
''' Assigns the given Boolean to the Direction flag in DocumentSettings.
''' </summary>
Friend NotInheritable Class DirectionSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.Direction = value
    End Sub
End Class
