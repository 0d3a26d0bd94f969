Friend NotInheritable Class Segment2LengthBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment2LengthBMult, the value Segment2LengthBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2LengthBMult
    End Function
End Class
