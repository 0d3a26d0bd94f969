''' <summary>
''' Calls AddDocumentObjects on the insert with the document and reload flag, then returns its
''' Boolean result.
''' </summary>
Friend NotInheritable Class InsertCommitter
    Friend Shared Function Commit(o As Insert, doc As Rhino.RhinoDoc, isReload As Boolean) As Boolean
        Return o.AddDocumentObjects(doc, isReload)
    End Function
End Class
