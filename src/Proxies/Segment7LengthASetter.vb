''' <summary>
''' Sets Segment7LengthA, the same assignment Segment7LengthAWriter makes.
''' </summary>
Friend NotInheritable Class Segment7LengthASetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7LengthA = value
    End Sub
End Class
