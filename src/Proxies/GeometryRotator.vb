''' <summary>
''' Rotates geometry in place by an angle in radians about an axis through center, returning
''' RhinoCommon's success flag.
''' </summary>
Friend NotInheritable Class GeometryRotator
    Friend Shared Function Rotate(ByVal geometry As Rhino.Geometry.GeometryBase, ByVal angle As Double, ByVal axis As Rhino.Geometry.Vector3d, ByVal center As Rhino.Geometry.Point3d) As Boolean
        Return geometry.Rotate(angle, axis, center)
    End Function
End Class
