''' <summary>
''' Sets Segment5LengthA; Segment5LengthAWriter makes the identical assignment under Write.
''' </summary>
Friend NotInheritable Class Segment5LengthASetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5LengthA = value
    End Sub
End Class
