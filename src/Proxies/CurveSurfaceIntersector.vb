''' <summary>
''' Intersects a curve with a surface: tolerance applies to point hits and overlapTolerance to
''' overlap segments in the returned events.
''' </summary>
Friend NotInheritable Class CurveSurfaceIntersector
    Friend Shared Function Intersect(curve As Rhino.Geometry.Curve, surface As Rhino.Geometry.Surface, tolerance As Double, overlapTolerance As Double) As Rhino.Geometry.Intersect.CurveIntersections
        Return Rhino.Geometry.Intersect.Intersection.CurveSurface(curve, surface, tolerance, overlapTolerance)
    End Function
End Class
