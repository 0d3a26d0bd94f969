''' <summary>
''' Returns the SubD edges attached to the given vertex as an enumerable.
''' </summary>
Friend NotInheritable Class VertexEdgeAccess
    Friend Shared Function GetEdges(vertex As Rhino.Geometry.SubDVertex) As IEnumerable(Of Rhino.Geometry.SubDEdge)
        Return vertex.Edges
    End Function
End Class
