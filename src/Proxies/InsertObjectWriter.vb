Friend NotInheritable Class InsertObjectWriter
    ' Insert.AddDocumentObjects stands in Insert.25.vb, not yet in the build: the call is late-bound
    ' until that file builds.
    Friend Shared Sub AddToDocument(o As Object, doc As Rhino.RhinoDoc, isReload As Boolean)
        o.AddDocumentObjects(doc, isReload)
    End Sub
End Class
