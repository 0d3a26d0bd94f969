''' <summary>
''' Returns the document's LastTransparency setting as a Double value.
''' </summary>
Friend NotInheritable Class SettingReaderAI
    Friend Shared Function Read(ByVal s As DocumentSettings) As Double
        Return s.LastTransparency
    End Function
End Class
