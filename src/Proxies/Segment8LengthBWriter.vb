''' <summary>
''' Mirrors Segment8LengthBSetter, assigning Segment8LengthB under Write.
''' </summary>
Friend NotInheritable Class Segment8LengthBWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment8LengthB = value
    End Sub
End Class
