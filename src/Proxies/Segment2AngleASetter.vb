Friend NotInheritable Class Segment2AngleASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2AngleA, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2AngleA = value
    End Sub
End Class
