''' <summary>
''' Returns the Insert's DHCSmCPOuter linear dimension as stored, with no copy or check.
''' </summary>
Friend NotInheritable Class gdp
    Friend Shared Function ahdk(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DHCSmCPOuter
    End Function
End Class
