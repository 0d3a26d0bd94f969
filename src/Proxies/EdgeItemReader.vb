''' <summary>
''' Returns the Brep edge at the given zero-based index of an edge list.
''' </summary>
Friend NotInheritable Class EdgeItemReader
    Friend Shared Function GetEdge(edges As Rhino.Geometry.Collections.BrepEdgeList, index As Integer) As Rhino.Geometry.BrepEdge
        Return edges(index)
    End Function
End Class
