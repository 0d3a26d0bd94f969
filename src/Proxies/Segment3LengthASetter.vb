Friend NotInheritable Class Segment3LengthASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3LengthA, the same property Segment3LengthAWriter
    ''' writes.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3LengthA = value
    End Sub
End Class
