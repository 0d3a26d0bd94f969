''' <summary>
''' Returns the Brep edge at the given zero-based index of the edge list.
''' </summary>
Friend NotInheritable Class EdgeListIndexer
    Friend Shared Function GetItem(ByVal edges As Rhino.Geometry.Collections.BrepEdgeList, ByVal index As Integer) As Rhino.Geometry.BrepEdge
        Return edges(index)
    End Function
End Class
