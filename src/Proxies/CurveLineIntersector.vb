''' <summary>
''' Intersects a curve with a finite line segment using Intersection.CurveLine. The events it
''' returns can be read with CurveIntersectionCounter and CurveIntersectionAccess.
''' </summary>
Friend NotInheritable Class CurveLineIntersector
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve, line As Rhino.Geometry.Line, tolerance As Double, overlapTolerance As Double) As Rhino.Geometry.Intersect.CurveIntersections
        Return Rhino.Geometry.Intersect.Intersection.CurveLine(curve, line, tolerance, overlapTolerance)
    End Function
End Class
