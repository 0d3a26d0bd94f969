''' <summary>
''' Sets the numeric A2CSmAngle; this call leaves the DA2CSmAngle dimension untouched.
''' </summary>
Friend NotInheritable Class AngleAValueSetter
    Friend Shared Sub Apply(o As Insert, value As Double)
        o.A2CSmAngle = value
    End Sub
End Class
