''' <summary>
''' CommitChanges, Run and Commit each push a Rhino object's edited attributes or geometry back to
''' the document and return whether that worked. Remove instead deletes the object quietly from the
''' table, with no message shown on failure.
''' </summary>
Friend NotInheritable Class ObjectRemover
    Friend Shared Function CommitChanges(obj As Rhino.DocObjects.RhinoObject) As Boolean
        Return obj.CommitChanges()
    End Function
    Friend Shared Function Run(obj As Rhino.DocObjects.RhinoObject) As Boolean
        Return obj.CommitChanges()
    End Function
    Friend Shared Function Commit(obj As Rhino.DocObjects.RhinoObject) As Boolean
        Return obj.CommitChanges()
    End Function
    Friend Shared Function Remove(objects As Rhino.DocObjects.Tables.ObjectTable, obj As Rhino.DocObjects.RhinoObject) As Boolean
        Return objects.Delete(obj, True)
    End Function
End Class
