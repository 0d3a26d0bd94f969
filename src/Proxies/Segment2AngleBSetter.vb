Friend NotInheritable Class Segment2AngleBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2AngleB, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2AngleB = value
    End Sub
End Class
