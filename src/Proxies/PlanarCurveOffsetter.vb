''' <summary>
''' Offsets a curve within a plane using the given corner style, returning an array because one
''' offset may yield several curves.
''' </summary>
Friend NotInheritable Class PlanarCurveOffsetter
    Friend Shared Function Offset(curve As Rhino.Geometry.Curve, plane As Rhino.Geometry.Plane, distance As Double, tolerance As Double, cornerStyle As Rhino.Geometry.CurveOffsetCornerStyle) As Rhino.Geometry.Curve()
        Return curve.Offset(plane, distance, tolerance, cornerStyle)
    End Function
End Class
