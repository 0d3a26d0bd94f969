Friend NotInheritable Class Segment3AngleAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment3AngleAMult, the value Segment3AngleAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3AngleAMult
    End Function
End Class
