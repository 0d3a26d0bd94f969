''' <summary>
''' Returns the M2MCagePointsX integer held by the given DocumentSettings.
''' </summary>
Friend NotInheritable Class HeelHeightReader
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.M2MCagePointsX
    End Function
End Class
