''' <summary>
''' Sets Segment8LengthA, the same assignment Segment8LengthAWriter makes.
''' </summary>
Friend NotInheritable Class Segment8LengthASetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8LengthA = value
    End Sub
End Class
