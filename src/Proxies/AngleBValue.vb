''' <summary>
''' Returns the numeric A2CSlAngle, the member AngleBValueSetter writes.
''' </summary>
Friend NotInheritable Class AngleBValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSlAngle
    End Function
End Class
