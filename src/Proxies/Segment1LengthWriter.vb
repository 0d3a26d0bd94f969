Friend NotInheritable Class Segment1LengthWriter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1Length, read back by Segment1LengthReader.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment1Length = value
    End Sub
End Class
