''' <summary>
''' All three methods delete through the object table and return whether the deletion happened.
''' DeleteObject always passes quiet as True. Invoke takes quiet from the caller for a RhinoObject,
''' while Delete does the same for an ObjRef.
''' </summary>
Friend NotInheritable Class ObjectDeleter
    Friend Shared Function DeleteObject(objects As Rhino.DocObjects.Tables.ObjectTable, obj As Rhino.DocObjects.RhinoObject) As Boolean
        Return objects.Delete(obj, True)
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable, obj As Rhino.DocObjects.RhinoObject, quiet As Boolean) As Boolean
        Return objects.Delete(obj, quiet)
    End Function
    Friend Shared Function Delete(objects As Rhino.DocObjects.Tables.ObjectTable, objref As Rhino.DocObjects.ObjRef, quiet As Boolean) As Boolean
        Return objects.Delete(objref, quiet)
    End Function
End Class
