Friend NotInheritable Class MeshClosestPointFinder
    ''' <summary>
    ''' Returns a MeshPoint within maximumDistance, or Nothing if there is none, and a
    ''' maximumDistance of 0 sets no limit.
    ''' </summary>
    Friend Shared Function Invoke(mesh As Rhino.Geometry.Mesh, point As Rhino.Geometry.Point3d, maximumDistance As Double) As Rhino.Geometry.MeshPoint
        Return mesh.ClosestMeshPoint(point, maximumDistance)
    End Function
End Class
