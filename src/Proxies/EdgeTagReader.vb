''' <summary>
''' Returns the tag of a SubD edge, such as smooth or crease.
''' </summary>
Friend NotInheritable Class EdgeTagReader
    Friend Shared Function GetTag(edge As Rhino.Geometry.SubDEdge) As Rhino.Geometry.SubDEdgeTag
        Return edge.Tag
    End Function
End Class
