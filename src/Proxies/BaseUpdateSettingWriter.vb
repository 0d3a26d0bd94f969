''' <summary>
''' Sets the UpdateComponentBody flag in DocumentSettings, the flag that BaseUpdateSetting reads
''' back.
''' </summary>
Friend NotInheritable Class BaseUpdateSettingWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Boolean)
        s.UpdateComponentBody = value
    End Sub
End Class
