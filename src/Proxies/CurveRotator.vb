''' <summary>
''' Rotates the curve in place by angleRadians about an axis through rotationCenter, and returns
''' whether the rotation succeeded.
''' </summary>
Friend NotInheritable Class CurveRotator
    Friend Shared Function Rotate(curve As Rhino.Geometry.Curve, angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d, rotationCenter As Rhino.Geometry.Point3d) As Boolean
        Return curve.Rotate(angleRadians, rotationAxis, rotationCenter)
    End Function
End Class
