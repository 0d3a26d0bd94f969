''' <summary>
''' Rotates the geometry in place about an axis through rotationCenter; a result of False means
''' Rhino could not apply the rotation.
''' </summary>
Friend NotInheritable Class RotationHelper
    Friend Shared Function Rotate(geometry As Rhino.Geometry.GeometryBase, angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d, rotationCenter As Rhino.Geometry.Point3d) As Boolean
        Return geometry.Rotate(angleRadians, rotationAxis, rotationCenter)
    End Function
End Class
