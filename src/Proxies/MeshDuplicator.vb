''' <summary>
''' Returns the result of DuplicateMesh, a separate mesh the caller can change independently.
''' </summary>
Friend NotInheritable Class MeshDuplicator
    Friend Shared Function Invoke(mesh As Rhino.Geometry.Mesh) As Rhino.Geometry.Mesh
        Return mesh.DuplicateMesh()
    End Function
End Class
