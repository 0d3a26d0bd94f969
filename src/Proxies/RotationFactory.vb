Friend NotInheritable Class RotationFactory
    Friend Shared Function Create(angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d, rotationCenter As Rhino.Geometry.Point3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Rotation(angleRadians, rotationAxis, rotationCenter)
    End Function
    Friend Shared Function Create(angleRadians As Double, rotationCenter As Rhino.Geometry.Point3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Rotation(angleRadians, rotationCenter)
    End Function
End Class
