Friend NotInheritable Class Segment2LengthBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment2LengthB, the same property Segment2LengthBWriter
    ''' writes.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment2LengthB = value
    End Sub
End Class
