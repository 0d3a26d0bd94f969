''' <summary>
''' Finds the point on the mesh closest to testPoint, searching no farther than maximumDistance, and
''' returns it with its face index and parameters.
''' </summary>
Friend NotInheritable Class MeshPointFinder
    Friend Shared Function ClosestMeshPoint(mesh As Rhino.Geometry.Mesh, testPoint As Rhino.Geometry.Point3d, maximumDistance As Double) As Rhino.Geometry.MeshPoint
        Return mesh.ClosestMeshPoint(testPoint, maximumDistance)
    End Function
End Class
