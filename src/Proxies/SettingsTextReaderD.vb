''' <summary>
''' Returns the document's BottomTemplate string, which SettingsTextWriterD sets.
''' </summary>
Friend NotInheritable Class SettingsTextReaderD
    Friend Shared Function GetValue(o As DocumentSettings) As String
        Return o.BottomTemplate
    End Function
End Class
