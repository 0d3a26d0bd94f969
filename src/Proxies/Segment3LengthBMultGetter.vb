Friend NotInheritable Class Segment3LengthBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment3LengthBMult, the value Segment3LengthBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3LengthBMult
    End Function
End Class
