Friend NotInheritable Class PointOffsetter
    Friend Shared Sub ycw(ByRef point As Rhino.Geometry.Point3d, z As Double)
        point.Z = z
    End Sub
    Friend Shared Sub SetValue(ByRef point As Rhino.Geometry.Point3d, z As Double)
        point.Z = z
    End Sub
End Class
