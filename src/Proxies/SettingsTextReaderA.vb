''' <summary>
''' Returns the document's LastBodyTemplate string, which SettingsTextWriterA sets.
''' </summary>
Friend NotInheritable Class SettingsTextReaderA
    Friend Shared Function GetValue(o As DocumentSettings) As String
        Return o.LastBodyTemplate
    End Function
End Class
