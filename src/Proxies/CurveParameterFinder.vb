''' <summary>
''' Finds the parameter on a curve that is closest to a test point. All six methods call
''' Curve.ClosestPoint, which returns True on success and writes the parameter into t.
''' </summary>
Friend NotInheritable Class CurveParameterFinder
    ''' <summary>
    ''' t is passed ByRef so the caller's variable receives the parameter; pass it to
    ''' CurvePointEvaluator.PointAt to get the point. Example: take a line curve from (0,0,0) to
    ''' (10,0,0) with domain 0 to 1. The test point (4,3,0) gives t = 0.4.
    ''' </summary>
    Friend Shared Function ClosestPoint(curve As Rhino.Geometry.Curve, testPoint As Rhino.Geometry.Point3d, ByRef t As Double) As Boolean
        Return curve.ClosestPoint(testPoint, t)
    End Function
    Friend Shared Function Find(curve As Rhino.Geometry.Curve, testPoint As Rhino.Geometry.Point3d, ByRef t As Double) As Boolean
        Return curve.ClosestPoint(testPoint, t)
    End Function
    Friend Shared Function FindClosestParameter(curve As Rhino.Geometry.Curve, testPoint As Rhino.Geometry.Point3d, ByRef t As Double) As Boolean
        Return curve.ClosestPoint(testPoint, t)
    End Function
    Friend Shared Function ClosestParameter(curve As Rhino.Geometry.Curve, testPoint As Rhino.Geometry.Point3d, ByRef t As Double) As Boolean
        Return curve.ClosestPoint(testPoint, t)
    End Function
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve, testPoint As Rhino.Geometry.Point3d, ByRef t As Double) As Boolean
        Return curve.ClosestPoint(testPoint, t)
    End Function
    Friend Shared Function FindParameter(curve As Rhino.Geometry.Curve, testPoint As Rhino.Geometry.Point3d, ByRef t As Double) As Boolean
        Return curve.ClosestPoint(testPoint, t)
    End Function
End Class
