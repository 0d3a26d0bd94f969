''' <summary>
''' Returns the FootMesh of the given Foot; MeshStoreWriter assigns the same field.
''' </summary>
Friend NotInheritable Class MeshSource
    Friend Shared Function GetMesh(f As Foot) As Rhino.Geometry.Mesh
        Return f.FootMesh
    End Function
End Class
