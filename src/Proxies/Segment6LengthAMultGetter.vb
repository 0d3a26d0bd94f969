''' <summary>
''' Reads Segment6LengthAMult, the value Segment6LengthAMultSetter stores.
''' </summary>
Friend NotInheritable Class Segment6LengthAMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6LengthAMult
    End Function
End Class
