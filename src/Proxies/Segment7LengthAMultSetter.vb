''' <summary>
''' Writes Segment7LengthAMult; fits an Action(Of Insert, Double) delegate.
''' </summary>
Friend NotInheritable Class Segment7LengthAMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7LengthAMult = value
    End Sub
End Class
