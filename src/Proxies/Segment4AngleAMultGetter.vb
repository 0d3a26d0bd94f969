Friend NotInheritable Class Segment4AngleAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment4AngleAMult, the value Segment4AngleAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4AngleAMult
    End Function
End Class
