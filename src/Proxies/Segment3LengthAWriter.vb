Friend NotInheritable Class Segment3LengthAWriter
    ''' <summary>
    ''' Assigns value to Segment3LengthA, the same property Segment3LengthASetter.Invoke writes.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment3LengthA = value
    End Sub
End Class
