Friend NotInheritable Class Segment3AngleBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment3AngleBMult, the value Segment3AngleBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3AngleBMult
    End Function
End Class
