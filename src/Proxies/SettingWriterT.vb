''' <summary>
''' Stores a Boolean into the document's DorsalScan setting.
''' </summary>
Friend NotInheritable Class SettingWriterT
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.DorsalScan = value
    End Sub
End Class
