''' <summary>
''' Gives the larger of two integers, and divides a curve into pieces of segmentLength, returning
''' division parameters and the matching points through points.
''' </summary>
Friend NotInheritable Class CurveDivider
    Friend Shared Function Max(a As Integer, b As Integer) As Integer
        Return Math.Max(a, b)
    End Function
    Friend Shared Function Divide(curve As Rhino.Geometry.Curve, segmentLength As Double, includeEnds As Boolean, reverse As Boolean, ByRef points As Rhino.Geometry.Point3d()) As Double()
        Return curve.DivideByLength(segmentLength, includeEnds, reverse, points)
    End Function
End Class
