''' <summary>
''' Offsets a curve and returns the pieces as an array. One overload takes the plane that the offset
''' lies in. The other takes a point beside the curve, which picks the side, and a normal for the
''' offset plane.
''' </summary>
Friend NotInheritable Class CurveOffsetHelper
    Friend Shared Function Offset(curve As Rhino.Geometry.Curve, plane As Rhino.Geometry.Plane, distance As Double, tolerance As Double, cornerStyle As Rhino.Geometry.CurveOffsetCornerStyle) As Rhino.Geometry.Curve()
        Return curve.Offset(plane, distance, tolerance, cornerStyle)
    End Function
    Friend Shared Function Offset(curve As Rhino.Geometry.Curve, directionPoint As Rhino.Geometry.Point3d, normal As Rhino.Geometry.Vector3d, distance As Double, tolerance As Double, cornerStyle As Rhino.Geometry.CurveOffsetCornerStyle) As Rhino.Geometry.Curve()
        Return curve.Offset(directionPoint, normal, distance, tolerance, cornerStyle)
    End Function
End Class
