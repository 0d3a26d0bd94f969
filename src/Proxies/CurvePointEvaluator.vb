''' <summary>
''' Evaluates the point at parameter t on a curve; all four methods call Curve.PointAt. t is a
''' parameter taken from the domain of the curve, not a distance. One example is the t that
''' CurveParameterFinder writes.
''' </summary>
Friend NotInheritable Class CurvePointEvaluator
    Friend Shared Function PointAt(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Point3d
        Return curve.PointAt(t)
    End Function
    Friend Shared Function Evaluate(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Point3d
        Return curve.PointAt(t)
    End Function
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Point3d
        Return curve.PointAt(t)
    End Function
    Friend Shared Function uaj(curve As Rhino.Geometry.Curve, t As Double) As Rhino.Geometry.Point3d
        Return curve.PointAt(t)
    End Function
End Class
