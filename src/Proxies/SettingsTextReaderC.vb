''' <summary>
''' Returns the document's InsertTemplate string, which SettingsTextWriterC sets.
''' </summary>
Friend NotInheritable Class SettingsTextReaderC
    Friend Shared Function GetValue(o As DocumentSettings) As String
        Return o.InsertTemplate
    End Function
End Class
