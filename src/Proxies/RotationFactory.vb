''' <summary>
''' Builds Rhino rotation transforms for callers to apply to geometry, with all angles in radians.
''' </summary>
Friend NotInheritable Class RotationFactory
    Friend Shared Function Create(angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d, rotationCenter As Rhino.Geometry.Point3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Rotation(angleRadians, rotationAxis, rotationCenter)
    End Function
    ''' <summary>
    ''' When no axis is given, the rotation turns about the world Z axis through rotationCenter.
    ''' </summary>
    Friend Shared Function Create(angleRadians As Double, rotationCenter As Rhino.Geometry.Point3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Rotation(angleRadians, rotationCenter)
    End Function
    ''' <summary>
    ''' Composes the rotation from yaw about Z, pitch about Y and roll about X.
    ''' </summary>
    Friend Shared Function Create(yaw As Double, pitch As Double, roll As Double) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.RotationZYX(yaw, pitch, roll)
    End Function
    ''' <summary>
    ''' Gives the same transform as the three-argument Create above, under a different name.
    ''' </summary>
    Friend Shared Function Rotation(angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d, rotationCenter As Rhino.Geometry.Point3d) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Rotation(angleRadians, rotationAxis, rotationCenter)
    End Function
End Class
