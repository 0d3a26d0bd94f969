''' <summary>
''' Returns the FootMesh mesh stored on the given Foot.
''' </summary>
Friend NotInheritable Class ScanMeshReader
    Friend Shared Function GetMesh(o As Foot) As Rhino.Geometry.Mesh
        Return o.FootMesh
    End Function
End Class
