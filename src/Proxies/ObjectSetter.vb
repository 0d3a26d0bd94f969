''' <summary>
''' Apply, CommitChanges and Refresh each commit a layer's pending edits to the document, such as a
''' visibility change from ObjectFlagWriter.
''' </summary>
Friend NotInheritable Class ObjectSetter
    Friend Shared Sub Apply(layer As Rhino.DocObjects.Layer)
        layer.CommitChanges()
    End Sub
    Friend Shared Sub CommitChanges(layer As Rhino.DocObjects.Layer)
        layer.CommitChanges()
    End Sub
    Friend Shared Sub Refresh(layer As Rhino.DocObjects.Layer)
        layer.CommitChanges()
    End Sub
End Class
