''' <summary>
''' Intersects two curves with Intersection.CurveCurve and returns the events.
''' CurveIntersectionCounter counts those events and CurveIntersectionAccess reads them by index.
''' The three methods make the same call under different names.
''' </summary>
Friend NotInheritable Class CurveIntersector
    Friend Shared Function Intersect(curveA As Rhino.Geometry.Curve, curveB As Rhino.Geometry.Curve, tolerance As Double, overlapTolerance As Double) As Rhino.Geometry.Intersect.CurveIntersections
        ' tolerance decides when two points count as meeting. overlapTolerance is a separate
        ' tolerance, used when judging stretches where the curves overlap.
        Return Rhino.Geometry.Intersect.Intersection.CurveCurve(curveA, curveB, tolerance, overlapTolerance)
    End Function
    Friend Shared Function IntersectCurves(curveA As Rhino.Geometry.Curve, curveB As Rhino.Geometry.Curve, tolerance As Double, overlapTolerance As Double) As Rhino.Geometry.Intersect.CurveIntersections
        Return Rhino.Geometry.Intersect.Intersection.CurveCurve(curveA, curveB, tolerance, overlapTolerance)
    End Function
    Friend Shared Function uzn(curveA As Rhino.Geometry.Curve, curveB As Rhino.Geometry.Curve, tolerance As Double, overlapTolerance As Double) As Rhino.Geometry.Intersect.CurveIntersections
        Return Rhino.Geometry.Intersect.Intersection.CurveCurve(curveA, curveB, tolerance, overlapTolerance)
    End Function
End Class
