''' <summary>
''' Returns Segment6Offset through a shared Read usable as a Func(Of Insert, Double).
''' </summary>
Friend NotInheritable Class Segment6OffsetReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment6Offset
    End Function
End Class
