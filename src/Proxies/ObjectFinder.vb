''' <summary>
''' Find looks an object up by Guid in the table and returns Nothing when no object matches.
''' FindByName hands the document and the name on to BrepOperations.FindObjectIdByName.
''' </summary>
Friend NotInheritable Class ObjectFinder
    Friend Shared Function Find(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.Find(objectId)
    End Function
    Friend Shared Function FindByName(doc As Rhino.RhinoDoc, name As String) As Guid
        Return BrepOperations.FindObjectIdByName(doc, name)
    End Function
End Class
