Friend NotInheritable Class Segment1AngleReader
    ''' <summary>
    ''' Returns the Insert's Segment1Angle, separate from the Segment1AngleA and Segment1AngleB
    ''' properties.
    ''' </summary>
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment1Angle
    End Function
End Class
