Friend NotInheritable Class DocumentObjects
    Friend Shared Function ModifyAttributes(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, attributes As Rhino.DocObjects.ObjectAttributes, quiet As Boolean) As Boolean
        Return objects.ModifyAttributes(objectId, attributes, quiet)
    End Function
    Friend Shared Function uyp(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, attributes As Rhino.DocObjects.ObjectAttributes, quiet As Boolean) As Boolean
        Return objects.ModifyAttributes(objectId, attributes, quiet)
    End Function
End Class

