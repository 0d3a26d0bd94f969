''' <summary>
''' Reads Segment8Offset; Segment8OffsetWriter assigns the same property.
''' </summary>
Friend NotInheritable Class Segment8OffsetReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment8Offset
    End Function
End Class
