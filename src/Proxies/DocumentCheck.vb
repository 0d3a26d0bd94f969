Friend NotInheritable Class DocumentCheck
    ' The document holds objects of the design's last, insert or bottom: BrepOperations' second
    ' selection test, the one NewBuild and MainForm ask about before a new build replaces them.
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
