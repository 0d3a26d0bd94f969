''' <summary>
''' Stores a Boolean into the document's UpdateComponentBody setting.
''' </summary>
Friend NotInheritable Class SettingWriterL
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.UpdateComponentBody = value
    End Sub
End Class
