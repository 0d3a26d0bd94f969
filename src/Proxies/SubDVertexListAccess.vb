''' <summary>
''' Returns the SubD's vertex list for id lookups or counting.
''' </summary>
Friend NotInheritable Class SubDVertexListAccess
    Friend Shared Function GetVertices(subd As Rhino.Geometry.SubD) As Rhino.Geometry.Collections.SubDVertexList
        Return subd.Vertices
    End Function
End Class
