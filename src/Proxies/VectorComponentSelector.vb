''' <summary>
''' Returns the single-precision vertex normal stored at the given index of the normal list.
''' </summary>
Friend NotInheritable Class VectorComponentSelector
    Friend Shared Function aylv(normals As Rhino.Geometry.Collections.MeshVertexNormalList, index As Integer) As Rhino.Geometry.Vector3f
        Return normals(index)
    End Function
End Class
