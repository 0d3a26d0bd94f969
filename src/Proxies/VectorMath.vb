''' <summary>
''' Each of the three members rotates the caller's vector in place, since it is passed ByRef, by the
''' radian angle about the axis, and returns the success flag from Rotate. For example, (1,0,0)
''' turned π/2 about (0,0,1) becomes (0,1,0).
''' </summary>
Friend NotInheritable Class VectorMath
    Friend Shared Function Rotate(ByRef vector As Rhino.Geometry.Vector3d, angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Rotate(angleRadians, rotationAxis)
    End Function
    Friend Shared Function wkk(ByRef vector As Rhino.Geometry.Vector3d, angle As Double, axis As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Rotate(angle, axis)
    End Function
    Friend Shared Function Apply(ByRef vector As Rhino.Geometry.Vector3d, angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d) As Boolean
        Return vector.Rotate(angleRadians, rotationAxis)
    End Function
End Class
