Friend NotInheritable Class Segment5AngleAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment5AngleAMult, the value Segment5AngleAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5AngleAMult
    End Function
End Class
