''' <summary>
''' Returns Segment6LengthBMult, paired with Segment6LengthBMultSetter.
''' </summary>
Friend NotInheritable Class Segment6LengthBMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6LengthBMult
    End Function
End Class
