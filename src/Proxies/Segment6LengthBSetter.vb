''' <summary>
''' Writes Segment6LengthB, the property Segment6LengthBWriter also assigns.
''' </summary>
Friend NotInheritable Class Segment6LengthBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6LengthB = value
    End Sub
End Class
