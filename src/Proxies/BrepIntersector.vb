Friend NotInheritable Class BrepIntersector
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(cutter, tolerance)
    End Function
    Friend Shared Function Intersect(ByVal a As Rhino.Geometry.Brep, ByVal b As Rhino.Geometry.Brep, ByVal tolerance As Double, ByRef curves As Rhino.Geometry.Curve(), ByRef points As Rhino.Geometry.Point3d()) As Boolean
        Return Rhino.Geometry.Intersect.Intersection.BrepBrep(a, b, tolerance, curves, points)
    End Function
End Class
