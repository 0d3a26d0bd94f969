''' <summary>
''' Returns the Insert's numeric A2CSmAngle; AngleAValueSetter writes the same member.
''' </summary>
Friend NotInheritable Class AngleAValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSmAngle
    End Function
End Class
