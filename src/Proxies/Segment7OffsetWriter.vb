''' <summary>
''' Assigns Segment7Offset, the value Segment7OffsetReader returns.
''' </summary>
Friend NotInheritable Class Segment7OffsetWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment7Offset = value
    End Sub
End Class
