''' <summary>
''' Returns a Foot's FootMesh, the same property FootMeshReader.Invoke returns.
''' </summary>
Friend NotInheritable Class FootGeometryReader
    Friend Shared Function GetGeometry(o As Foot) As Rhino.Geometry.Mesh
        Return o.FootMesh
    End Function
End Class
