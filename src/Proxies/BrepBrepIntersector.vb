Friend NotInheritable Class BrepBrepIntersector
    ''' <summary>
    ''' Both members forward to Intersection.BrepBrep at the given tolerance. The intersection
    ''' curves and points come back through the ByRef arrays, and the Boolean reports whether the
    ''' computation succeeded. A true result can still carry empty arrays when the breps do not
    ''' meet.
    ''' </summary>
    Friend Shared Function Invoke(first As Rhino.Geometry.Brep, second As Rhino.Geometry.Brep, tolerance As Double, ByRef intersectionCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.BrepBrep(first, second, tolerance, intersectionCurves, intersectionPoints)
    End Function
    ''' <summary>
    ''' Same call as Invoke under the name Intersect.
    ''' </summary>
    Friend Shared Function Intersect(first As Rhino.Geometry.Brep, second As Rhino.Geometry.Brep, tolerance As Double, ByRef intersectionCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.BrepBrep(first, second, tolerance, intersectionCurves, intersectionPoints)
    End Function
End Class
