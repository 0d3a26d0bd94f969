''' <summary>
''' Returns the Insert's DHCSlCPOuter linear dimension straight from the instance passed in.
''' </summary>
Friend NotInheritable Class gdw
    Friend Shared Function ahdy(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSlCPOuter
    End Function
End Class
