''' <summary>
''' Sets Segment6LengthA, exactly as Segment6LengthAWriter does under Write.
''' </summary>
Friend NotInheritable Class Segment6LengthASetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6LengthA = value
    End Sub
End Class
