Friend NotInheritable Class Segment2AngleAGetter
    ''' <summary>
    ''' Returns the Insert's Segment2AngleA, the value Segment2AngleASetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment2AngleA
    End Function
End Class
