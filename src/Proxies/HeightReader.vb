''' <summary>
''' Read and GetHeight both return a Last's HeelHeight; the DocumentSettings overload of Read
''' instead returns P2PCagePointsY.
''' </summary>
Friend NotInheritable Class HeightReader
    Friend Shared Function Read(o As Last) As Double
        Return o.HeelHeight
    End Function
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.P2PCagePointsY
    End Function
    Friend Shared Function GetHeight(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
