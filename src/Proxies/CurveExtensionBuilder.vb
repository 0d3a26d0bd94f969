''' <summary>
''' Soft-edits a copy of the curve. The point at parameter t moves by delta, the change fades out
''' over length, and fixEnds keeps the ends in place.
''' </summary>
Friend NotInheritable Class CurveExtensionBuilder
    Friend Shared Function Extend(curve As Rhino.Geometry.Curve, t As Double, delta As Rhino.Geometry.Vector3d, length As Double, fixEnds As Boolean) As Rhino.Geometry.Curve
        Return Rhino.Geometry.Curve.CreateSoftEditCurve(curve, t, delta, length, fixEnds)
    End Function
End Class
