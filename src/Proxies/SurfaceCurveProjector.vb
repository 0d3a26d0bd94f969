''' <summary>
''' Delegates to BrepOperations.SampleCurveOnSurface, passing the surface first and the curve
''' second.
''' </summary>
Friend NotInheritable Class SurfaceCurveProjector
    Friend Shared Function Project(surface As Rhino.Geometry.Surface, curve As Rhino.Geometry.Curve) As Rhino.Geometry.Curve
        Return BrepOperations.SampleCurveOnSurface(surface, curve)
    End Function
End Class
