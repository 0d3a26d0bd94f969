Friend NotInheritable Class Segment2AngleBMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment2AngleBMult, the value Segment2AngleBMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2AngleBMult
    End Function
End Class
