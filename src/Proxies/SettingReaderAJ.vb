''' <summary>
''' Returns the document's ComponentTransparency setting as a Double value.
''' </summary>
Friend NotInheritable Class SettingReaderAJ
    Friend Shared Function Read(ByVal s As DocumentSettings) As Double
        Return s.ComponentTransparency
    End Function
End Class
