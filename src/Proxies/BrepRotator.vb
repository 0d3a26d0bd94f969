''' <summary>
''' Rotates the brep in place by angleRadians about rotationAxis through rotationCenter. For
''' example, Math.PI / 2 gives a quarter turn.
''' </summary>
Friend NotInheritable Class BrepRotator
    Friend Shared Function Rotate(brep As Rhino.Geometry.Brep, angleRadians As Double, rotationAxis As Rhino.Geometry.Vector3d, rotationCenter As Rhino.Geometry.Point3d) As Boolean
        Return brep.Rotate(angleRadians, rotationAxis, rotationCenter)
    End Function
End Class
