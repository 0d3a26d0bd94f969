Friend NotInheritable Class Segment2LengthAWriter
    ''' <summary>
    ''' Assigns value to Segment2LengthA, the same property Segment2LengthASetter.Invoke writes.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment2LengthA = value
    End Sub
End Class
