''' <summary>
''' Three interchangeable methods, AddMesh, Invoke and tyt, make the same ObjectTable.AddMesh call
''' with the given attributes and return the new object's Guid. Because RhinoCommon returns
''' Guid.Empty when the add fails, callers should check for it.
''' </summary>
Friend NotInheritable Class MeshAdder
    Friend Shared Function AddMesh(objects As Rhino.DocObjects.Tables.ObjectTable, mesh As Rhino.Geometry.Mesh, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddMesh(mesh, attributes)
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable, mesh As Rhino.Geometry.Mesh, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddMesh(mesh, attributes)
    End Function
    Friend Shared Function tyt(objects As Rhino.DocObjects.Tables.ObjectTable, mesh As Rhino.Geometry.Mesh, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddMesh(mesh, attributes)
    End Function
End Class
