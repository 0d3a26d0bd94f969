Friend NotInheritable Class Segment1LengthASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1LengthA, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1LengthA = value
    End Sub
End Class
