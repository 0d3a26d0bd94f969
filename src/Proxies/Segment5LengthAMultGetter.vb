''' <summary>
''' Reads Segment5LengthAMult, the value Segment5LengthAMultSetter stores.
''' </summary>
Friend NotInheritable Class Segment5LengthAMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5LengthAMult
    End Function
End Class
