''' <summary>
''' Intersects a curve with an infinite plane, within tolerance. The events it returns can be read
''' by count and by index.
''' </summary>
Friend NotInheritable Class CurvePlaneIntersector
    Friend Shared Function Intersect(curve As Rhino.Geometry.Curve, plane As Rhino.Geometry.Plane, tolerance As Double) As Rhino.Geometry.Intersect.CurveIntersections
        Return Rhino.Geometry.Intersect.Intersection.CurvePlane(curve, plane, tolerance)
    End Function
End Class
