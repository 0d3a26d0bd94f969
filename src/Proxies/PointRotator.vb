''' <summary>
''' Rotates a point by angle radians about the axis through center; for point (1,0,0), center at the
''' origin, the Z axis and angle Math.PI/2 the result is (0,1,0).
''' </summary>
Friend NotInheritable Class PointRotator
    Friend Shared Function Rotate(point As Rhino.Geometry.Point3d, center As Rhino.Geometry.Point3d, axis As Rhino.Geometry.Vector3d, angle As Double) As Rhino.Geometry.Point3d
        Return Rhino.Geometry.Transform.Rotation(angle, axis, center) * point
    End Function
End Class
