Friend NotInheritable Class SettingWriterD
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.TopAndBottomConstrained = value
    End Sub
End Class
