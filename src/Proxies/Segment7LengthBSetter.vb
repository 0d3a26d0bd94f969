''' <summary>
''' Writes Segment7LengthB, which Segment7LengthBWriter also assigns.
''' </summary>
Friend NotInheritable Class Segment7LengthBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7LengthB = value
    End Sub
End Class
