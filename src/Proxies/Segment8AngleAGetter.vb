''' <summary>
''' Reads Segment8AngleA; Segment8AngleAReader returns the same property under Read.
''' </summary>
Friend NotInheritable Class Segment8AngleAGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8AngleA
    End Function
End Class
