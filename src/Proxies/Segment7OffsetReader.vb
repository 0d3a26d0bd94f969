''' <summary>
''' Reads Segment7Offset; Segment7OffsetWriter assigns the same property.
''' </summary>
Friend NotInheritable Class Segment7OffsetReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment7Offset
    End Function
End Class
