''' <summary>
''' Finish forwards the document to BrepOperations.ResetDocumentObjects, the same call that
''' DocumentCleaner makes.
''' </summary>
Friend NotInheritable Class DocumentFinalizer
    Friend Shared Sub Finish(doc As Rhino.RhinoDoc)
        BrepOperations.ResetDocumentObjects(doc)
    End Sub
End Class
