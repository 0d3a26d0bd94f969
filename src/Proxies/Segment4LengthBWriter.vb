Friend NotInheritable Class Segment4LengthBWriter
    ''' <summary>
    ''' Assigns value to Segment4LengthB, the same property Segment4LengthBSetter.Invoke writes.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment4LengthB = value
    End Sub
End Class
