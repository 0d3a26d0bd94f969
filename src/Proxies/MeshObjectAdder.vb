Friend NotInheritable Class MeshObjectAdder
    Friend Shared Function AddMesh(objects As Rhino.DocObjects.Tables.ObjectTable, mesh As Rhino.Geometry.Mesh) As Guid
        Return objects.AddMesh(mesh)
    End Function
End Class
