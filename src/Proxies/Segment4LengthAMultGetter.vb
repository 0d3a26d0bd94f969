Friend NotInheritable Class Segment4LengthAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment4LengthAMult, the value Segment4LengthAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4LengthAMult
    End Function
End Class
