''' <summary>
''' Returns the mesh that the given mesh point belongs to.
''' </summary>
Friend NotInheritable Class MeshPointResolver
    Friend Shared Function aykz(meshPoint As Rhino.Geometry.MeshPoint) As Rhino.Geometry.Mesh
        Return meshPoint.Mesh
    End Function
End Class
