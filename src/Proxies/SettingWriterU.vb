''' <summary>
''' Stores a Boolean into the document's ReduceFootMesh setting.
''' </summary>
Friend NotInheritable Class SettingWriterU
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.ReduceFootMesh = value
    End Sub
End Class
