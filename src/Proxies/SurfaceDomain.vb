''' <summary>
''' Returns the surface's parameter interval in one direction, where 0 selects U and 1 selects V.
''' Domain and GetDomain return the same interval.
''' </summary>
Friend NotInheritable Class SurfaceDomain
    Friend Shared Function Domain(surface As Rhino.Geometry.Surface, direction As Integer) As Rhino.Geometry.Interval
        Return surface.Domain(direction)
    End Function
    Friend Shared Function GetDomain(surface As Rhino.Geometry.Surface, direction As Integer) As Rhino.Geometry.Interval
        Return surface.Domain(direction)
    End Function
End Class
