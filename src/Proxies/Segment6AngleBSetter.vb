''' <summary>
''' Assigns Segment6AngleB, the value Segment6AngleBGetter returns.
''' </summary>
Friend NotInheritable Class Segment6AngleBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6AngleB = value
    End Sub
End Class
