''' <summary>
''' Returns the SubD's vertex list, which is read by SubDVertexFinder.
''' </summary>
Friend NotInheritable Class SubDVertexAccess
    Friend Shared Function GetVertices(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Collections.SubDVertexList
        Return subD.Vertices
    End Function
End Class
