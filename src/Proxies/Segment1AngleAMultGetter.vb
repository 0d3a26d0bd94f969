Friend NotInheritable Class Segment1AngleAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment1AngleAMult, the value Segment1AngleAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1AngleAMult
    End Function
End Class
