''' <summary>
''' Assigns Segment6LengthBMult; matches an Action(Of Insert, Double) signature.
''' </summary>
Friend NotInheritable Class Segment6LengthBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6LengthBMult = value
    End Sub
End Class
