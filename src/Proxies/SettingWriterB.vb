Friend NotInheritable Class SettingWriterB
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.SmoothingMode = value
    End Sub
End Class
