''' <summary>
''' Update, Delete, AddObjects, Select, Apply, Invoke and Run are seven names for one operation,
''' whatever each name suggests. Each one passes the id and the quiet flag to the object table's
''' Delete and returns its Boolean. That means none of them adds, updates or selects anything, and
''' any of them can stand for another. The result is False when the table does not delete the
''' object. Passing quiet as True suppresses the message Rhino would otherwise show on that failure.
''' </summary>
Friend NotInheritable Class ObjectAddOperator
    Friend Shared Function Update(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, quiet As Boolean) As Boolean
        Return objects.Delete(objectId, quiet)
    End Function
    Friend Shared Function Delete(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, quiet As Boolean) As Boolean
        Return objects.Delete(objectId, quiet)
    End Function
    Friend Shared Function AddObjects(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, quiet As Boolean) As Boolean
        Return objects.Delete(objectId, quiet)
    End Function
    ' Called Select by FlattenInsert and FlattenLast on the helper objects they add; the class is
    ' ObjectTable.Delete (Foot.Import3DFootModel's pick-again loops, Bottom.ProcessPlanarObjects's temporary objects).
    Friend Shared Function [Select](objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, quiet As Boolean) As Boolean
        Return objects.Delete(objectId, quiet)
    End Function
    Friend Shared Function Apply(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, quiet As Boolean) As Boolean
        Return objects.Delete(objectId, quiet)
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, quiet As Boolean) As Boolean
        Return objects.Delete(objectId, quiet)
    End Function
    Friend Shared Function Run(objects As Rhino.DocObjects.Tables.ObjectTable, objectId As Guid, quiet As Boolean) As Boolean
        Return objects.Delete(objectId, quiet)
    End Function
End Class
