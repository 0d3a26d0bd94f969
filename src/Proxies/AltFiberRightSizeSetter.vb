''' <summary>
''' Apply writes the given Double into the Insert's A1CSlAngle member, replacing it.
''' </summary>
Friend NotInheritable Class AltFiberRightSizeSetter
    Friend Shared Sub Apply(o As Insert, value As Double)
        o.A1CSlAngle = value
    End Sub
End Class
