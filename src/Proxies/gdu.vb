''' <summary>
''' Returns the Insert's DHCSlCPInner linear dimension directly, so callers share that object.
''' </summary>
Friend NotInheritable Class gdu
    Friend Shared Function ahdu(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSlCPInner
    End Function
End Class
