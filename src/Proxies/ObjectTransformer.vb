''' <summary>
''' All three methods transform an object in the table and return the Guid of the resulting object.
''' The first Transform takes an ObjRef, while Apply and the other Transform take a Guid. When
''' deleteOriginal is True, the object is replaced. When it is False, a transformed copy is added
''' and the original stays where it was. Guid.Empty comes back when the transform fails.
''' </summary>
Friend NotInheritable Class ObjectTransformer
    Friend Shared Function Transform(objects As Rhino.DocObjects.Tables.ObjectTable, objref As Rhino.DocObjects.ObjRef, xform As Rhino.Geometry.Transform, deleteOriginal As Boolean) As Guid
        Return objects.Transform(objref, xform, deleteOriginal)
    End Function
    Friend Shared Function Apply(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, xform As Rhino.Geometry.Transform, deleteOriginal As Boolean) As Guid
        Return objects.Transform(objectId, xform, deleteOriginal)
    End Function
    Friend Shared Function Transform(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, xform As Rhino.Geometry.Transform, deleteOriginal As Boolean) As Guid
        Return objects.Transform(objectId, xform, deleteOriginal)
    End Function
End Class
