''' <summary>
''' Assigns Segment5AngleBMult; its signature fits an Action(Of Insert, Double) delegate.
''' </summary>
Friend NotInheritable Class Segment5AngleBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5AngleBMult = value
    End Sub
End Class
