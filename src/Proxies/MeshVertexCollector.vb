''' <summary>
''' Returns the mesh's vertex list, which MeshVertexCountReader can then count.
''' </summary>
Friend NotInheritable Class MeshVertexCollector
    Friend Shared Function GetVertices(mesh As Rhino.Geometry.Mesh) As Rhino.Geometry.Collections.MeshVertexList
        Return mesh.Vertices
    End Function
End Class
