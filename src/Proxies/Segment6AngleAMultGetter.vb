''' <summary>
''' Returns Segment6AngleAMult, the property Segment6AngleAMultSetter assigns.
''' </summary>
Friend NotInheritable Class Segment6AngleAMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment6AngleAMult
    End Function
End Class
