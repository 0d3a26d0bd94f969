''' <summary>
''' Stores a Boolean into the document's CompensateForSockThickness setting.
''' </summary>
Friend NotInheritable Class SettingWriterV
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.CompensateForSockThickness = value
    End Sub
End Class
