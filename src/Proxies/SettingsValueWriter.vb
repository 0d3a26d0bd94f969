''' <summary>
''' Stores the given string into the document's FootFilePath setting.
''' </summary>
Friend NotInheritable Class SettingsValueWriter
    Friend Shared Sub SetValue(s As DocumentSettings, value As String)
        s.FootFilePath = value
    End Sub
End Class
