Friend NotInheritable Class Segment2LengthASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2LengthA, the same property Segment2LengthAWriter
    ''' writes.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2LengthA = value
    End Sub
End Class
