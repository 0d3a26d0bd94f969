''' <summary>
''' Returns the document's FootModelType setting as a String value.
''' </summary>
Friend NotInheritable Class SettingReaderO
    Friend Shared Function Read(ByVal s As DocumentSettings) As String
        Return s.FootModelType
    End Function
End Class
