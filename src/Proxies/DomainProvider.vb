''' <summary>
''' Returns a curve's parameter Domain, the interval over which it is evaluated.
''' </summary>
Friend NotInheritable Class DomainProvider
    Friend Shared Function Domain(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Interval
        Return curve.Domain
    End Function
End Class
