''' <summary>
''' Assigns Segment7AngleB; Segment7AngleBWriter does the same under Write.
''' </summary>
Friend NotInheritable Class Segment7AngleBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7AngleB = value
    End Sub
End Class
