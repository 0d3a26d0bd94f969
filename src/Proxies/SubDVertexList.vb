''' <summary>
''' Returns the vertex list of the given SubD.
''' </summary>
Friend NotInheritable Class SubDVertexList
    Friend Shared Function Invoke(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Collections.SubDVertexList
        Return subD.Vertices
    End Function
End Class
