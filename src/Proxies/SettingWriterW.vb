''' <summary>
''' Assigns the given Boolean to the document's FootModelScale setting.
''' </summary>
Friend NotInheritable Class SettingWriterW
    Friend Shared Sub SetValue(s As DocumentSettings, value As Boolean)
        s.FootModelScale = value
    End Sub
End Class
