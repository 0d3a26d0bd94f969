Friend NotInheritable Class Segment3LengthBWriter
    ''' <summary>
    ''' Assigns value to Segment3LengthB, the same property Segment3LengthBSetter.Invoke writes.
    ''' </summary>
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment3LengthB = value
    End Sub
End Class
