Friend NotInheritable Class DocumentChecker
    ' The only caller is FlattenInsert; the test it stands for looks for the insert's body and top.
    Friend Shared Function Check(doc As Rhino.RhinoDoc) As Boolean
        Return BrepOperations.HasSelectedNamedObjects(doc)
    End Function
End Class
