Friend NotInheritable Class Segment1LengthBSetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1LengthB, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1LengthB = value
    End Sub
End Class
