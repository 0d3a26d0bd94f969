''' <summary>
''' Recomputes the normals in the vertex normal list and returns whether that succeeded.
''' </summary>
Friend NotInheritable Class MeshNormalizer
    Friend Shared Function vnw(normals As Rhino.Geometry.Collections.MeshVertexNormalList) As Boolean
        Return normals.ComputeNormals()
    End Function
End Class
