''' <summary>
''' Stores a Boolean into the document's UpdateGirths setting.
''' </summary>
Friend NotInheritable Class SettingWriterM
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.UpdateGirths = value
    End Sub
End Class
