''' <summary>
''' Returns the Point3d in the given Bottom's LateralTransition property.
''' </summary>
Friend NotInheritable Class ply
    Friend Shared Function aztn(b As Bottom) As Rhino.Geometry.Point3d
        Return b.LateralTransition
    End Function
End Class
