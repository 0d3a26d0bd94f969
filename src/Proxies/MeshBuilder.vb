''' <summary>
''' Six methods, AddBrep, tlg, Add, Invoke, Build and AddObject, all make the same
''' ObjectTable.AddBrep call with the given attributes and return the new object's Guid, so any one
''' can stand in for another. Despite the class name, each adds a Brep, not a mesh. A Guid.Empty
''' result means the table did not add the brep.
''' </summary>
Friend NotInheritable Class MeshBuilder
    Friend Shared Function AddBrep(objects As Rhino.DocObjects.Tables.ObjectTable, brep As Rhino.Geometry.Brep, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddBrep(brep, attributes)
    End Function
    Friend Shared Function tlg(objects As Rhino.DocObjects.Tables.ObjectTable, brep As Rhino.Geometry.Brep, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddBrep(brep, attributes)
    End Function
    Friend Shared Function Add(objects As Rhino.DocObjects.Tables.ObjectTable, brep As Rhino.Geometry.Brep, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddBrep(brep, attributes)
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable, brep As Rhino.Geometry.Brep, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddBrep(brep, attributes)
    End Function
    ''' <summary>
    ''' ByVal is already the default here, so Build behaves exactly like the others.
    ''' </summary>
    Friend Shared Function Build(ByVal objects As Rhino.DocObjects.Tables.ObjectTable, ByVal brep As Rhino.Geometry.Brep, ByVal attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddBrep(brep, attributes)
    End Function
    Friend Shared Function AddObject(objects As Rhino.DocObjects.Tables.ObjectTable, brep As Rhino.Geometry.Brep, attributes As Rhino.DocObjects.ObjectAttributes) As Guid
        Return objects.AddBrep(brep, attributes)
    End Function
End Class
