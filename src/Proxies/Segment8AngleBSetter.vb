''' <summary>
''' Assigns Segment8AngleB; Segment8AngleBWriter does the same under Write.
''' </summary>
Friend NotInheritable Class Segment8AngleBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8AngleB = value
    End Sub
End Class
