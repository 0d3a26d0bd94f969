' Checks the document's objects for one whose id equals either of two ids taken from the plug-in's
' active insert, and returns a flag read from DataTables.
Imports Rhino
Imports Rhino.DocObjects

Partial Module BrepOperations
    Public Function HasSelectedNamedObjects(doc As RhinoDoc) As Boolean
        Dim found As Boolean = DataTables.GetInt(0) <> 0
        For Each obj As RhinoObject In InstanceHolder088.adzq(DocumentAccess2.GetObjects(doc), ObjectType.AnyObject)
            ' A match only sets found, and nothing resets it later in the loop, so the starting
            ' value stands only when no object matches.
            If GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), LayerFinder.GetObjectId(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Or
               GuidComparer.AreEqual(ObjectIdGetter.GetId(obj), aay.uyn(SingletonHolder457.GetActiveInsert(SingletonHolder455.GetPlugIn()))) Then
                found = DataTables.GetInt(2) <> 0
            End If
        Next
        Return found
    End Function
End Module
