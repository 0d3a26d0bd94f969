''' <summary>
''' Returns the number of entries held in the mesh's vertex normal list.
''' </summary>
Friend NotInheritable Class MeshTopologyReader
    Friend Shared Function ayld(normals As Rhino.Geometry.Collections.MeshVertexNormalList) As Integer
        Return normals.Count
    End Function
End Class
