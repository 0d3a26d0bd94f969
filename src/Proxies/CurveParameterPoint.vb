''' <summary>
''' Finds the point at a given distance along a curve, using Curve.PointAtLength. All five methods
''' make the same call.
''' </summary>
Friend NotInheritable Class CurveParameterPoint
    Friend Shared Function Evaluate(curve As Rhino.Geometry.Curve, length As Double) As Rhino.Geometry.Point3d
        ' length is the arc length from the start of the curve, unlike the parameter t that
        ' CurvePointEvaluator takes. On a curve 100 long, a length of 25 gives the point a quarter
        ' of the way along.
        Return curve.PointAtLength(length)
    End Function
    Friend Shared Function GetPoint(curve As Rhino.Geometry.Curve, length As Double) As Rhino.Geometry.Point3d
        Return curve.PointAtLength(length)
    End Function
    Friend Shared Function PointAt(curve As Rhino.Geometry.Curve, length As Double) As Rhino.Geometry.Point3d
        Return curve.PointAtLength(length)
    End Function
    Friend Shared Function PointAtLength(curve As Rhino.Geometry.Curve, length As Double) As Rhino.Geometry.Point3d
        Return curve.PointAtLength(length)
    End Function
    Friend Shared Function ubd(curve As Rhino.Geometry.Curve, length As Double) As Rhino.Geometry.Point3d
        Return curve.PointAtLength(length)
    End Function
End Class

