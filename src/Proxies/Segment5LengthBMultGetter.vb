''' <summary>
''' Returns Segment5LengthBMult, written back through Segment5LengthBMultSetter.
''' </summary>
Friend NotInheritable Class Segment5LengthBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5LengthBMult
    End Function
End Class
