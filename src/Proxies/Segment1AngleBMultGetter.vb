Friend NotInheritable Class Segment1AngleBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment1AngleBMult, the value Segment1AngleBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1AngleBMult
    End Function
End Class
