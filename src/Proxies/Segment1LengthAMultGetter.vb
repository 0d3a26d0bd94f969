Friend NotInheritable Class Segment1LengthAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment1LengthAMult, the value Segment1LengthAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1LengthAMult
    End Function
End Class
