''' <summary>
''' Returns Segment8LengthAMult, paired with Segment8LengthAMultSetter.
''' </summary>
Friend NotInheritable Class Segment8LengthAMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8LengthAMult
    End Function
End Class
