''' <summary>
''' Repeats Segment8LengthASetter's assignment under the method name Write.
''' </summary>
Friend NotInheritable Class Segment8LengthAWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment8LengthA = value
    End Sub
End Class
