''' <summary>
''' Identical read to Segment7LengthAGetter, published as Read.
''' </summary>
Friend NotInheritable Class Segment7LengthAReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment7LengthA
    End Function
End Class
