Friend NotInheritable Class Segment2LengthBWriter
    ''' <summary>
    ''' Assigns value to Segment2LengthB, the same property Segment2LengthBSetter.Invoke writes.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment2LengthB = value
    End Sub
End Class
