''' <summary>
''' Sets UpdateInsert on a DocumentSettings object; InsertUpdateSetting reads it back.
''' </summary>
Friend NotInheritable Class InsertUpdateSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.UpdateInsert = value
    End Sub
End Class
