Friend NotInheritable Class Segment4LengthASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4LengthA, the same property Segment4LengthAWriter
    ''' writes.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4LengthA = value
    End Sub
End Class
