''' <summary>
''' Returns the same value as Segment7LengthBGetter, but named Read.
''' </summary>
Friend NotInheritable Class Segment7LengthBReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment7LengthB
    End Function
End Class
