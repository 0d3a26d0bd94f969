''' <summary>
''' Repeats Segment6LengthBSetter's assignment under the method name Write.
''' </summary>
Friend NotInheritable Class Segment6LengthBWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment6LengthB = value
    End Sub
End Class
