''' <summary>
''' Both members return how many vertices the SubD vertex list holds, so an empty list gives 0.
''' </summary>
Friend NotInheritable Class VertexCountReader
    Friend Shared Function Invoke(vertices As Rhino.Geometry.Collections.SubDVertexList) As Integer
        Return vertices.Count
    End Function
    Friend Shared Function Read(vertices As Rhino.Geometry.Collections.SubDVertexList) As Integer
        Return vertices.Count
    End Function
End Class
