Friend NotInheritable Class SettingWriterC
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.EdgesConstrained = value
    End Sub
End Class
