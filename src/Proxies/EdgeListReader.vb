''' <summary>
''' Returns the Edges collection of a Brep, the list type that the count and index readers take.
''' </summary>
Friend NotInheritable Class EdgeListReader
    Friend Shared Function GetEdges(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepEdgeList
        Return brep.Edges
    End Function
End Class
