''' <summary>
''' Both classes rotate a Plane in place through a ByRef parameter; PlaneRotator turns it about an
''' axis through its own origin and returns Rotate's success flag.
''' </summary>
Friend NotInheritable Class PlaneRotator
    Friend Shared Function Rotate(ByRef plane As Rhino.Geometry.Plane, angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d) As Boolean
        Return plane.Rotate(angleRadians, rotationAxis)
    End Function
End Class
''' <summary>
''' Turns the plane about an axis through the given center point instead.
''' </summary>
Friend NotInheritable Class PlaneRotator2
    Friend Shared Function Rotate(ByRef plane As Rhino.Geometry.Plane, angle As Double, axis As Rhino.Geometry.Vector3d, center As Rhino.Geometry.Point3d) As Boolean
        Return plane.Rotate(angle, axis, center)
    End Function
End Class
