''' <summary>
''' Sets the numeric A2CSlAngle; this call updates no dimension object.
''' </summary>
Friend NotInheritable Class AngleBValueSetter
    Friend Shared Sub Apply(o As Insert, value As Double)
        o.A2CSlAngle = value
    End Sub
End Class
