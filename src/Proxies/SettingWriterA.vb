Friend NotInheritable Class SettingWriterA
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.Direction = value
    End Sub
End Class
