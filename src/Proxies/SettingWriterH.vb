''' <summary>
''' Stores a Boolean into the document's PullToFoot setting.
''' </summary>
Friend NotInheritable Class SettingWriterH
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.PullToFoot = value
    End Sub
End Class
