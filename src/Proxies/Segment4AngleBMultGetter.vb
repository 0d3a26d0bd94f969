Friend NotInheritable Class Segment4AngleBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment4AngleBMult, the value Segment4AngleBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4AngleBMult
    End Function
End Class
