''' <summary>
''' Assigns Segment5LengthBMult; fits an Action(Of Insert, Double) delegate.
''' </summary>
Friend NotInheritable Class Segment5LengthBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5LengthBMult = value
    End Sub
End Class
