''' <summary>
''' Returns Segment8LengthBMult, which Segment8LengthBMultSetter stores.
''' </summary>
Friend NotInheritable Class Segment8LengthBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8LengthBMult
    End Function
End Class
