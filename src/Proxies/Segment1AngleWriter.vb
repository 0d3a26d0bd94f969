Friend NotInheritable Class Segment1AngleWriter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1Angle, read back by Segment1AngleReader.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment1Angle = value
    End Sub
End Class
