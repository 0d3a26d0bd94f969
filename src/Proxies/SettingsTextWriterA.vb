''' <summary>
''' Sets the LastBodyTemplate string that SettingsTextReaderA returns to callers.
''' </summary>
Friend NotInheritable Class SettingsTextWriterA
    Friend Shared Sub SetValue(o As DocumentSettings, value As String)
        o.LastBodyTemplate = value
    End Sub
End Class
