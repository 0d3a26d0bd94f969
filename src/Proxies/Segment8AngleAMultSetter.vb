''' <summary>
''' Assigns Segment8AngleAMult; fits an Action(Of Insert, Double) delegate.
''' </summary>
Friend NotInheritable Class Segment8AngleAMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8AngleAMult = value
    End Sub
End Class
