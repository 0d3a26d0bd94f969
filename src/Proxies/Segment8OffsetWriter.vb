''' <summary>
''' Assigns Segment8Offset, the value Segment8OffsetReader returns.
''' </summary>
Friend NotInheritable Class Segment8OffsetWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment8Offset = value
    End Sub
End Class
