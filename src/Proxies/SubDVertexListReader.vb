''' <summary>
''' Reads and returns the vertex list of the given SubD.
''' </summary>
Friend NotInheritable Class SubDVertexListReader
    Friend Shared Function Read(subd As Rhino.Geometry.SubD) As Rhino.Geometry.Collections.SubDVertexList
        Return subd.Vertices
    End Function
End Class
