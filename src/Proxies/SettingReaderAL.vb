''' <summary>
''' Returns the document's FootTransparency setting as a Double value.
''' </summary>
Friend NotInheritable Class SettingReaderAL
    Friend Shared Function Read(ByVal s As DocumentSettings) As Double
        Return s.FootTransparency
    End Function
End Class
