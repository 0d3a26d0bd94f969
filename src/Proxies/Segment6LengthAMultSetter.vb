''' <summary>
''' Writes Segment6LengthAMult through one shared Invoke call.
''' </summary>
Friend NotInheritable Class Segment6LengthAMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6LengthAMult = value
    End Sub
End Class
