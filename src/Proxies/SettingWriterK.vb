''' <summary>
''' Stores a Boolean into the document's UpdateInsert setting.
''' </summary>
Friend NotInheritable Class SettingWriterK
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.UpdateInsert = value
    End Sub
End Class
