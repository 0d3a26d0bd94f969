Friend NotInheritable Class Segment2AngleAMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2AngleAMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2AngleAMult = value
    End Sub
End Class
