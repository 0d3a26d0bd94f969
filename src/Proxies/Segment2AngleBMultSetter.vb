Friend NotInheritable Class Segment2AngleBMultSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2AngleBMult, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2AngleBMult = value
    End Sub
End Class
