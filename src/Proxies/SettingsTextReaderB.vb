''' <summary>
''' Returns the document's LastToeTemplate string, which SettingsTextWriterB sets.
''' </summary>
Friend NotInheritable Class SettingsTextReaderB
    Friend Shared Function GetValue(o As DocumentSettings) As String
        Return o.LastToeTemplate
    End Function
End Class
