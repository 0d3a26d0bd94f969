Friend NotInheritable Class Segment2OffsetReader
    ''' <summary>
    ''' Returns the Insert's Segment2Offset as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment2Offset
    End Function
End Class
