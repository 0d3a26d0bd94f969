Friend NotInheritable Class Segment4LengthAWriter
    ''' <summary>
    ''' Assigns value to Segment4LengthA, the same property Segment4LengthASetter.Invoke writes.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment4LengthA = value
    End Sub
End Class
