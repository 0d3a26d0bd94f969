Friend NotInheritable Class Segment2AngleAMultGetter
    ''' <summary>
    ''' Returns the Insert's Segment2AngleAMult, the value Segment2AngleAMultSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2AngleAMult
    End Function
End Class
