''' <summary>
''' Returns Segment8AngleAMult, which Segment8AngleAMultSetter stores.
''' </summary>
Friend NotInheritable Class Segment8AngleAMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8AngleAMult
    End Function
End Class
