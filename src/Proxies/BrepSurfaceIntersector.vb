''' <summary>
''' Intersects a brep with a surface through Intersection.BrepSurface. The Boolean reports success,
''' while the section curves and points come back through the ByRef arrays.
''' </summary>
Friend NotInheritable Class BrepSurfaceIntersector
    Friend Shared Function Intersect(brep As Rhino.Geometry.Brep, surface As Rhino.Geometry.Surface, tolerance As Double, ByRef intersectionCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.BrepSurface(brep, surface, tolerance, intersectionCurves, intersectionPoints)
    End Function
End Class
