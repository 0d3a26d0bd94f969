''' <summary>
''' Assigns Segment7AngleAMult; fits an Action(Of Insert, Double) delegate.
''' </summary>
Friend NotInheritable Class Segment7AngleAMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7AngleAMult = value
    End Sub
End Class
