''' <summary>
''' Returns the same value as Segment8LengthBGetter, but named Read.
''' </summary>
Friend NotInheritable Class Segment8LengthBReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment8LengthB
    End Function
End Class
