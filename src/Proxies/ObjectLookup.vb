''' <summary>
''' Looks up the object with that Guid and returns Nothing when none exists.
''' </summary>
Friend NotInheritable Class ObjectLookup
    Friend Shared Function Find(objects As Rhino.DocObjects.Tables.ObjectTable, id As Guid) As Rhino.DocObjects.RhinoObject
        Return objects.FindId(id)
    End Function
End Class
