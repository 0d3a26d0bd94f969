Friend NotInheritable Class Segment3LengthBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3LengthB, the same property Segment3LengthBWriter
    ''' writes.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3LengthB = value
    End Sub
End Class
