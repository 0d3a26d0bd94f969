''' <summary>
''' Sets the BottomTemplate string that SettingsTextReaderD returns to callers.
''' </summary>
Friend NotInheritable Class SettingsTextWriterD
    Friend Shared Sub SetValue(o As DocumentSettings, value As String)
        o.BottomTemplate = value
    End Sub
End Class
