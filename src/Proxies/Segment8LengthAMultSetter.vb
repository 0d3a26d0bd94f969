''' <summary>
''' Writes Segment8LengthAMult; fits an Action(Of Insert, Double) delegate.
''' </summary>
Friend NotInheritable Class Segment8LengthAMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8LengthAMult = value
    End Sub
End Class
