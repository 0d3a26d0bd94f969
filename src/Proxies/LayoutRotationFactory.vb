''' <summary>
''' Builds a rotation of angleRadians about rotationCenter. The angle must be in radians, so convert
''' degree values first.
''' </summary>
Friend NotInheritable Class LayoutRotationFactory
    Friend Shared Function Create(rotationCenter As Rhino.Geometry.Point3d, angleRadians As Double) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Rotation(angleRadians, rotationCenter)
    End Function
End Class
