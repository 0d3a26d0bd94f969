''' <summary>
''' Reads Segment7LengthA; Segment7LengthAReader also returns it, under Read.
''' </summary>
Friend NotInheritable Class Segment7LengthAGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7LengthA
    End Function
End Class
