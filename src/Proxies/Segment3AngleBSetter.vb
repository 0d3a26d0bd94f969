Friend NotInheritable Class Segment3AngleBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3AngleB, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3AngleB = value
    End Sub
End Class
