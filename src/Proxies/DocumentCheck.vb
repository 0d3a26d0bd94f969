''' <summary>
''' Reports whether the document has a selection that BrepOperations.HasSelectedSupportedObjects
''' accepts, returning its answer unchanged. Check, twd, IsValid, HasSelection and Verify all
''' forward the same document to that single test, so for the same document state they always agree.
''' </summary>
Friend NotInheritable Class DocumentCheck
    Friend Shared Function Check(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedSupportedObjects(doc)
    End Function
    Friend Shared Function twd(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedSupportedObjects(doc)
    End Function
    Friend Shared Function IsValid(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedSupportedObjects(doc)
    End Function
    Friend Shared Function HasSelection(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedSupportedObjects(doc)
    End Function
    Friend Shared Function Verify(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedSupportedObjects(doc)
    End Function
End Class
