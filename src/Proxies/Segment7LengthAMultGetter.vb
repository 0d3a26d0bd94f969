''' <summary>
''' Returns Segment7LengthAMult, paired with Segment7LengthAMultSetter.
''' </summary>
Friend NotInheritable Class Segment7LengthAMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7LengthAMult
    End Function
End Class
