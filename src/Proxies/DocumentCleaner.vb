''' <summary>
''' DeleteObjects forwards the document to BrepOperations.ResetDocumentObjects with no other steps.
''' </summary>
Friend NotInheritable Class DocumentCleaner
    Friend Shared Sub DeleteObjects(doc As Rhino.RhinoDoc)
        BrepOperations.ResetDocumentObjects(doc)
    End Sub
End Class
