Friend NotInheritable Class Segment1LengthBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment1LengthBMult, the value Segment1LengthBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1LengthBMult
    End Function
End Class
