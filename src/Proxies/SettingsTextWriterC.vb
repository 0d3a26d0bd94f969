''' <summary>
''' Sets the InsertTemplate string that SettingsTextReaderC returns to callers.
''' </summary>
Friend NotInheritable Class SettingsTextWriterC
    Friend Shared Sub SetValue(o As DocumentSettings, value As String)
        o.InsertTemplate = value
    End Sub
End Class
