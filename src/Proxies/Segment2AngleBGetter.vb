Friend NotInheritable Class Segment2AngleBGetter
    ''' <summary>
    ''' Returns the Insert's Segment2AngleB, the value Segment2AngleBSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2AngleB
    End Function
End Class
