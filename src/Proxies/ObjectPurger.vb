''' <summary>
''' Purges the object from the document's object table. Unlike a delete, a purge cannot be undone.
''' </summary>
Friend NotInheritable Class ObjectPurger
    Friend Shared Function Purge(doc As Rhino.RhinoDoc, id As Guid) As Boolean
        Return doc.Objects.Purge(id)
    End Function
End Class
