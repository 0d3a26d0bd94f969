''' <summary>
''' Returns the vertex count, e.g. 8 for a cube's control net.
''' </summary>
Friend NotInheritable Class SubDVertexIndex
    Friend Shared Function GetLastIndex(vertices As Rhino.Geometry.Collections.SubDVertexList) As Integer
        Return vertices.Count
    End Function
End Class
