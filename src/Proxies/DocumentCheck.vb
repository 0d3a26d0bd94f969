Friend NotInheritable Class DocumentCheck
    Friend Shared Function HasSelection(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedNamedObjects(doc)
    End Function
End Class
