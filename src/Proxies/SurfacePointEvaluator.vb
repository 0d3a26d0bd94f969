''' <summary>
''' Evaluates the surface point at parameters u and v, which should lie within the surface's domain.
''' PointAt and Invoke behave identically.
''' </summary>
Friend NotInheritable Class SurfacePointEvaluator
    Friend Shared Function PointAt(surface As Rhino.Geometry.Surface, u As Double, v As Double) As Rhino.Geometry.Point3d
        Return surface.PointAt(u, v)
    End Function
    Friend Shared Function Invoke(surface As Rhino.Geometry.Surface, u As Double, v As Double) As Rhino.Geometry.Point3d
        Return surface.PointAt(u, v)
    End Function
End Class
