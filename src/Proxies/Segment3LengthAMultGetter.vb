Friend NotInheritable Class Segment3LengthAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment3LengthAMult, the value Segment3LengthAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3LengthAMult
    End Function
End Class
