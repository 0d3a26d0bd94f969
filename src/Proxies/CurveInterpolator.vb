''' <summary>
''' Builds a curve that passes through the given points, using Curve.CreateInterpolatedCurve. The
''' three methods are identical. Each passes the degree, the knot style and both end tangents
''' through unchanged, so the caller chooses every setting.
''' </summary>
Friend NotInheritable Class CurveInterpolator
    Friend Shared Function Create(points As IEnumerable(Of Rhino.Geometry.Point3d), degree As Integer, knots As Rhino.Geometry.CurveKnotStyle, startTangent As Rhino.Geometry.Vector3d, endTangent As Rhino.Geometry.Vector3d) As Rhino.Geometry.Curve
        ' A NURBS curve built from control points does not go through them, but this result goes
        ' through each input point. The knot style sets how the parameters are spaced between the
        ' points.
        Return Rhino.Geometry.Curve.CreateInterpolatedCurve(points, degree, knots, startTangent, endTangent)
    End Function
    Friend Shared Function Interpolate(points As IEnumerable(Of Rhino.Geometry.Point3d), degree As Integer, knots As Rhino.Geometry.CurveKnotStyle, startTangent As Rhino.Geometry.Vector3d, endTangent As Rhino.Geometry.Vector3d) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateInterpolatedCurve(points, degree, knots, startTangent, endTangent)
    End Function
    Friend Shared Function Invoke(points As IEnumerable(Of Rhino.Geometry.Point3d), degree As Integer, knots As Rhino.Geometry.CurveKnotStyle, startTangent As Rhino.Geometry.Vector3d, endTangent As Rhino.Geometry.Vector3d) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateInterpolatedCurve(points, degree, knots, startTangent, endTangent)
    End Function
End Class
