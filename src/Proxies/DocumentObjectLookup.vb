''' <summary>
''' Return the object most recently added to a Rhino object table through
''' ObjectTable.MostRecentObject; GetLast, GetMostRecent, MostRecentObject, ujf, Invoke and
''' MostRecent all make that same call. This lets a caller reach an object it has just added without
''' keeping its Guid. When the table holds no objects the result may be Nothing, so check it before
''' use.
''' </summary>
Friend NotInheritable Class DocumentObjectLookup
    Friend Shared Function GetLast(objects As Rhino.DocObjects.Tables.ObjectTable) As Rhino.DocObjects.RhinoObject
        Return objects.MostRecentObject()
    End Function
    Friend Shared Function GetMostRecent(objects As Rhino.DocObjects.Tables.ObjectTable) As Rhino.DocObjects.RhinoObject
        Return objects.MostRecentObject()
    End Function
    Friend Shared Function MostRecentObject(objects As Rhino.DocObjects.Tables.ObjectTable) As Rhino.DocObjects.RhinoObject
        Return objects.MostRecentObject()
    End Function
    Friend Shared Function ujf(objects As Rhino.DocObjects.Tables.ObjectTable) As Rhino.DocObjects.RhinoObject
        Return objects.MostRecentObject()
    End Function
    Friend Shared Function Invoke(objects As Rhino.DocObjects.Tables.ObjectTable) As Rhino.DocObjects.RhinoObject
        Return objects.MostRecentObject()
    End Function
    Friend Shared Function MostRecent(ByVal objects As Rhino.DocObjects.Tables.ObjectTable) As Rhino.DocObjects.RhinoObject
        Return objects.MostRecentObject()
    End Function
End Class
