''' <summary>
''' Assigns the document settings' SmoothingMode flag, which ModeSetting reads back.
''' </summary>
Friend NotInheritable Class ModeSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.SmoothingMode = value
    End Sub
End Class
