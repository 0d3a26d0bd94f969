''' <summary>
''' Three identically bodied wrappers over RhinoCommon's Intersection.BrepPlane, which sections a
''' brep with an unbounded plane at the given tolerance. The Boolean only says whether the
''' intersection ran. The section curves and any isolated points come back through the two ByRef
''' arrays, so callers read the geometry from those rather than from the return value.
''' </summary>
Friend NotInheritable Class BrepCurveIntersector
    ''' <summary>
    ''' Produces the plane sections only. The brep stays whole and unmodified.
    ''' </summary>
    Friend Shared Function SplitBrep(brep As Rhino.Geometry.Brep, plane As Rhino.Geometry.Plane, tolerance As Double, ByRef intersectionCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.BrepPlane(brep, plane, tolerance, intersectionCurves, intersectionPoints)
    End Function
    Friend Shared Function Intersect(brep As Rhino.Geometry.Brep, plane As Rhino.Geometry.Plane, tolerance As Double, ByRef intersectionCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.BrepPlane(brep, plane, tolerance, intersectionCurves, intersectionPoints)
    End Function
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, plane As Rhino.Geometry.Plane, tolerance As Double, ByRef intersectionCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.BrepPlane(brep, plane, tolerance, intersectionCurves, intersectionPoints)
    End Function
End Class
