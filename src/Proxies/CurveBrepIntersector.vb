''' <summary>
''' Intersects a curve with a Brep and adds curve parameters for the hit points.
''' </summary>
Friend NotInheritable Class CurveBrepIntersector
    Friend Shared Function Intersect(curve As Rhino.Geometry.Curve, brep As Rhino.Geometry.Brep, tolerance As Double, ByRef overlapCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d(), ByRef curveParameters As Double()) As Boolean
        Dim found As Boolean = Rhino.Geometry.Intersect.Intersection.CurveBrep(curve, brep, tolerance, overlapCurves, intersectionPoints)
        ' Parameters are found afterwards by projecting each point back onto the curve with
        ' ClosestPoint, so curveParameters lines up index by index with intersectionPoints and
        ' ignores overlapCurves.
        curveParameters = intersectionPoints.Select(Function(pt) As Double
            Dim t As Double
            curve.ClosestPoint(pt, t)
            Return t
        End Function).ToArray()
        Return found
    End Function
End Class
