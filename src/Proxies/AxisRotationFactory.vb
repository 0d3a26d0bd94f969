''' <summary>
''' Builds a rotation of angleRadians about rotationAxis through rotationCenter; an angle of Math.PI
''' gives a half turn.
''' </summary>
Friend NotInheritable Class AxisRotationFactory
    Friend Shared Function Create(angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d, rotationCenter As Rhino.Geometry.Point3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Rotation(angleRadians, rotationAxis, rotationCenter)
    End Function
End Class
