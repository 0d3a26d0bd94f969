''' <summary>
''' Commit passes doc and executionType to SaveDocumentObjects and returns its Boolean unchanged.
''' </summary>
Friend NotInheritable Class LastCommitter
    Friend Shared Function Commit(o As Last, doc As Rhino.RhinoDoc, executionType As Boolean) As Boolean
        Return o.SaveDocumentObjects(doc, executionType)
    End Function
End Class
