''' <summary>
''' Returns how many vertices the given mesh vertex list holds.
''' </summary>
Friend NotInheritable Class MeshVertexCountReader
    Friend Shared Function GetCount(vertices As Rhino.Geometry.Collections.MeshVertexList) As Integer
        Return vertices.Count
    End Function
End Class
