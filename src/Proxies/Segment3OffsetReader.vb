Friend NotInheritable Class Segment3OffsetReader
    ''' <summary>
    ''' Returns the Insert's Segment3Offset as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment3Offset
    End Function
End Class
