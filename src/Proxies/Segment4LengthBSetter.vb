Friend NotInheritable Class Segment4LengthBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4LengthB, the same property Segment4LengthBWriter
    ''' writes.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4LengthB = value
    End Sub
End Class
