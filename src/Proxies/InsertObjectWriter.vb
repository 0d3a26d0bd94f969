''' <summary>
''' Passes the Insert, the Rhino document and the isReload flag, unchanged, to
''' Insert.AddDocumentObjects.
''' </summary>
Friend NotInheritable Class InsertObjectWriter
    Friend Shared Sub AddToDocument(o As Insert, doc As Rhino.RhinoDoc, isReload As Boolean)
        o.AddDocumentObjects(doc, isReload)
    End Sub
End Class
