''' <summary>
''' Returns Count minus one, so 8 vertices give 7 and an empty list gives -1.
''' </summary>
Friend NotInheritable Class VertexCounter
    Friend Shared Function GetLastIndex(vertices As Rhino.Geometry.Collections.SubDVertexList) As Integer
        Return vertices.Count - 1
    End Function
End Class
