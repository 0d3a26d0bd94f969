''' <summary>
''' Apply writes the given Double into the Insert's A1CSmAngle member, replacing it.
''' </summary>
Friend NotInheritable Class AltFiberLeftSizeSetter
    Friend Shared Sub Apply(o As Insert, value As Double)
        o.A1CSmAngle = value
    End Sub
End Class
