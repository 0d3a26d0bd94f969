Friend NotInheritable Class Segment2LengthBGetter
    ''' <summary>
    ''' Returns the Insert's Segment2LengthB, which both Segment2LengthB writers assign.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2LengthB
    End Function
End Class
