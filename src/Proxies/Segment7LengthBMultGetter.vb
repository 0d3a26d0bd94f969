''' <summary>
''' Returns Segment7LengthBMult, which Segment7LengthBMultSetter stores.
''' </summary>
Friend NotInheritable Class Segment7LengthBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7LengthBMult
    End Function
End Class
