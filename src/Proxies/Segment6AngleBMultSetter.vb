''' <summary>
''' Stores Segment6AngleBMult; fits an Action(Of Insert, Double) delegate.
''' </summary>
Friend NotInheritable Class Segment6AngleBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6AngleBMult = value
    End Sub
End Class
