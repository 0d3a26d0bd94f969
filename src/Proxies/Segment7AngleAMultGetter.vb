''' <summary>
''' Returns Segment7AngleAMult, which Segment7AngleAMultSetter stores.
''' </summary>
Friend NotInheritable Class Segment7AngleAMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7AngleAMult
    End Function
End Class
