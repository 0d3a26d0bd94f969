Friend NotInheritable Class MeshCopier
    ''' <summary>
    ''' vno's neighbour vnu returns the mesh's Normals collection, which is the vertex normal list.
    ''' </summary>
    Friend Shared Function vnu(mesh As Rhino.Geometry.Mesh) As Rhino.Geometry.Collections.MeshVertexNormalList
        Return mesh.Normals
    End Function
End Class
