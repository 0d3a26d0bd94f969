Friend NotInheritable Class Segment2LengthAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment2LengthAMult, the value Segment2LengthAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2LengthAMult
    End Function
End Class
