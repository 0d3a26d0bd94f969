''' <summary>
''' Divides a curve into segmentCount pieces of equal length. It returns their parameters and fills
''' points, passed ByRef.
''' </summary>
Friend NotInheritable Class CurveSampler
    Friend Shared Function DivideByCount(curve As Rhino.Geometry.Curve, segmentCount As Integer, includeEnds As Boolean, ByRef points As Rhino.Geometry.Point3d()) As Double()
        Return curve.DivideByCount(segmentCount, includeEnds, points)
    End Function
End Class
