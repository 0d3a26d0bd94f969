''' <summary>
''' Returns the mesh's solid orientation: positive for outward normals, negative for inward normals,
''' and zero when the mesh is not closed.
''' </summary>
Friend NotInheritable Class MeshOrientation
    Friend Shared Function GetSolidOrientation(mesh As Rhino.Geometry.Mesh) As Integer
        Return mesh.SolidOrientation()
    End Function
End Class
