''' <summary>
''' Forwards the document to BrepOperations.UpdateDocumentObjectStrings with no other steps.
''' </summary>
Friend NotInheritable Class DocumentPreparer
    Friend Shared Sub Prepare(doc As Rhino.RhinoDoc)
        BrepOperations.UpdateDocumentObjectStrings(doc)
    End Sub
End Class
