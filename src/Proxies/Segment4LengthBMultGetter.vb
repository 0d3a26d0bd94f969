Friend NotInheritable Class Segment4LengthBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment4LengthBMult, the value Segment4LengthBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4LengthBMult
    End Function
End Class
