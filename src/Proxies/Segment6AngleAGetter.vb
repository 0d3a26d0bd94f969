''' <summary>
''' Reads Segment6AngleA; it can be bound as a Func(Of Insert, Double) with AddressOf.
''' </summary>
Friend NotInheritable Class Segment6AngleAGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6AngleA
    End Function
End Class
