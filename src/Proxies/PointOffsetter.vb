''' <summary>
''' Point helpers: the closest point on a Brep to a test point, writing Z in place (ByRef, since
''' Point3d is a structure), and moving a point by a vector.
''' </summary>
Friend NotInheritable Class PointOffsetter
    Friend Shared Function Offset(brep As Rhino.Geometry.Brep, testPoint As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return brep.ClosestPoint(testPoint)
    End Function
    Friend Shared Sub SetValue(ByRef point As Rhino.Geometry.Point3d, z As Double)
        point.Z = z
    End Sub
    ''' <summary>
    ''' For point (1,2,3) and motion (0,0,5) this returns (1,2,8).
    ''' </summary>
    Friend Shared Function Offset(point As Rhino.Geometry.Point3d, motion As Rhino.Geometry.Vector3d) As Rhino.Geometry.Point3d
        Return point + motion
    End Function
End Class
