''' <summary>
''' Builds an interpolated curve through a sequence of points with RhinoCommon's
''' Curve.CreateInterpolatedCurve. All four methods pass their two arguments straight through and
''' return the same result, so callers can use any of them interchangeably. Points are used in
''' enumeration order and degree is forwarded unchanged. The returned curve can be Nothing when the
''' library cannot build one from the given points, so check it before use.
''' </summary>
Friend NotInheritable Class PointListAccessor
    Friend Shared Function uqp(points As IEnumerable(Of Rhino.Geometry.Point3d), degree As Integer) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateInterpolatedCurve(points, degree)
    End Function
    Friend Shared Function Invoke(points As IEnumerable(Of Rhino.Geometry.Point3d), degree As Integer) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateInterpolatedCurve(points, degree)
    End Function
    Friend Shared Function Interpolate(points As IEnumerable(Of Rhino.Geometry.Point3d), degree As Integer) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateInterpolatedCurve(points, degree)
    End Function
    Friend Shared Function CreateCurve(points As IEnumerable(Of Rhino.Geometry.Point3d), degree As Integer) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateInterpolatedCurve(points, degree)
    End Function
End Class
