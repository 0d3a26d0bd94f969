''' <summary>
''' Identical read to Segment8LengthAGetter, published as Read.
''' </summary>
Friend NotInheritable Class Segment8LengthAReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment8LengthA
    End Function
End Class
