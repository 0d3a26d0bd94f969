Friend NotInheritable Class Segment1LengthReader
    ''' <summary>
    ''' Returns the Insert's Segment1Length, separate from Segment1LengthA and Segment1LengthB.
    ''' </summary>
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment1Length
    End Function
End Class
