Friend NotInheritable Class Segment4OffsetReader
    ''' <summary>
    ''' Returns the Insert's Segment4Offset as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment4Offset
    End Function
End Class
