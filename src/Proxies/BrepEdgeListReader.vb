''' <summary>
''' Hands back Brep.Edges, the brep's own edge collection, to callers that walk edges.
''' </summary>
Friend NotInheritable Class BrepEdgeListReader
    Friend Shared Function GetEdges(ByVal brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepEdgeList
        Return brep.Edges
    End Function
End Class
