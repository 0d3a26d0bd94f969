''' <summary>
''' Both members look up a SubD vertex by converting the Integer argument with CUInt and passing
''' that unsigned value to Find.
''' </summary>
Friend NotInheritable Class VertexFinder
    Friend Shared Function Invoke(vertices As Rhino.Geometry.Collections.SubDVertexList, index As Integer) As Rhino.Geometry.SubDVertex
        Return vertices.Find(CUInt(index))
    End Function
    Friend Shared Function Find(vertices As Rhino.Geometry.Collections.SubDVertexList, index As Integer) As Rhino.Geometry.SubDVertex
        Return vertices.Find(CUInt(index))
    End Function
End Class
