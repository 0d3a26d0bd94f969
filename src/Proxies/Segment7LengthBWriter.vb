''' <summary>
''' Mirrors Segment7LengthBSetter, assigning Segment7LengthB under Write.
''' </summary>
Friend NotInheritable Class Segment7LengthBWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment7LengthB = value
    End Sub
End Class
