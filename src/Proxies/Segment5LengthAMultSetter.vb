''' <summary>
''' Stores a Double into Segment5LengthAMult through one shared call.
''' </summary>
Friend NotInheritable Class Segment5LengthAMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5LengthAMult = value
    End Sub
End Class
