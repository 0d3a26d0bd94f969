''' <summary>
''' Sets the LastToeTemplate string that SettingsTextReaderB returns to callers.
''' </summary>
Friend NotInheritable Class SettingsTextWriterB
    Friend Shared Sub SetValue(o As DocumentSettings, value As String)
        o.LastToeTemplate = value
    End Sub
End Class
