Friend NotInheritable Class Segment4AngleBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4AngleB, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4AngleB = value
    End Sub
End Class
