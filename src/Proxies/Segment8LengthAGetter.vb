''' <summary>
''' Reads Segment8LengthA; Segment8LengthAReader also returns it, under Read.
''' </summary>
Friend NotInheritable Class Segment8LengthAGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8LengthA
    End Function
End Class
