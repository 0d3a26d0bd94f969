Friend NotInheritable Class ObjectFinder
    Friend Shared Function Find(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
End Class
