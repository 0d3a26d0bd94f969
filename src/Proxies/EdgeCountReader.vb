''' <summary>
''' Returns how many edges the given Brep edge list holds.
''' </summary>
Friend NotInheritable Class EdgeCountReader
    Friend Shared Function GetCount(edges As Rhino.Geometry.Collections.BrepEdgeList) As Integer
        Return edges.Count
    End Function
End Class
