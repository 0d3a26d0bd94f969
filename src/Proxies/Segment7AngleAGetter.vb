''' <summary>
''' Reads Segment7AngleA; Segment7AngleAReader returns the same property under Read.
''' </summary>
Friend NotInheritable Class Segment7AngleAGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7AngleA
    End Function
End Class
