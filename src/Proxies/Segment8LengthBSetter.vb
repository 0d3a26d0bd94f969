''' <summary>
''' Writes Segment8LengthB, which Segment8LengthBWriter also assigns.
''' </summary>
Friend NotInheritable Class Segment8LengthBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8LengthB = value
    End Sub
End Class
