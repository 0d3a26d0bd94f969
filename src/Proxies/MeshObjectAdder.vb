''' <summary>
''' Adds a mesh to the document's object table and returns the new object's id. AddMesh uses the
''' default attributes, while Add applies the attributes the caller passes in.
''' </summary>
Friend NotInheritable Class MeshObjectAdder
    Friend Shared Function AddMesh(objects As Rhino.DocObjects.Tables.ObjectTable, mesh As Rhino.Geometry.Mesh) As Guid
        Return objects.AddMesh(mesh)
    End Function
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, mesh As Rhino.Geometry.Mesh, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddMesh(mesh, attributes)
    End Function
End Class
