''' <summary>
''' Repeats Segment5LengthBSetter's assignment, but under the method name Write.
''' </summary>
Friend NotInheritable Class Segment5LengthBWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment5LengthB = value
    End Sub
End Class
