Friend NotInheritable Class Segment1AngleBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1AngleB, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1AngleB = value
    End Sub
End Class
