''' <summary>
''' Forwards to ObjectTable.ModifyAttributes to replace the attributes of the object with the given
''' id; the Boolean reports whether the change was made.
''' </summary>
Friend NotInheritable Class DocumentObjects
    Friend Shared Function ModifyAttributes(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, attributes As Rhino.DocObjects.ObjectAttributes, quiet As Boolean) As Boolean
        Return objects.ModifyAttributes(objectId, attributes, quiet)
    End Function
End Class


''' <summary>
''' Hands back a new, empty Guid-keyed object dictionary on each call.
''' </summary>
Friend NotInheritable Class DocumentObjects2
    Friend Shared Function GetDictionary() As Dictionary(Of Guid, Rhino.DocObjects.RhinoObject)
        Return New Dictionary(Of Guid, Rhino.DocObjects.RhinoObject)()
    End Function
End Class
