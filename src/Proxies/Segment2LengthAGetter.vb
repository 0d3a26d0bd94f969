Friend NotInheritable Class Segment2LengthAGetter
    ''' <summary>
    ''' Returns the Insert's Segment2LengthA, which both Segment2LengthA writers assign.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2LengthA
    End Function
End Class
