''' <summary>
''' Returns the point on the mesh nearest the given point, or Point3d.Unset if none is found.
''' </summary>
Friend NotInheritable Class MeshClosestPoint
    Friend Shared Function Invoke(mesh As Rhino.Geometry.Mesh, point As Rhino.Geometry.Point3d) As Rhino.Geometry.Point3d
        Return mesh.ClosestPoint(point)
    End Function
End Class
