''' <summary>
''' Returns the document's InsertTransparency setting as a Double value.
''' </summary>
Friend NotInheritable Class SettingReaderAK
    Friend Shared Function Read(ByVal s As DocumentSettings) As Double
        Return s.InsertTransparency
    End Function
End Class
