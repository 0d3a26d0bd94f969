''' <summary>
''' Invoke returns the Foot's FootMesh, as FootGeometryReader.GetGeometry also does.
''' </summary>
Friend NotInheritable Class FootMeshReader
    Friend Shared Function Invoke(o As Foot) As Rhino.Geometry.Mesh
        Return o.FootMesh
    End Function
End Class
