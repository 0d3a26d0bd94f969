''' <summary>
''' Reads Segment5Offset through a shared Read that fits a Func(Of Insert, Double).
''' </summary>
Friend NotInheritable Class Segment5OffsetReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment5Offset
    End Function
End Class
