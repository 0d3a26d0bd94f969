''' <summary>
''' Passes the document and baseOnly flag to Last.AddToDocument, as LastRefresher does.
''' </summary>
Friend NotInheritable Class LastObjectWriter
    Friend Shared Sub AddToDocument(l As Last, doc As Rhino.RhinoDoc, baseOnly As Boolean)
        l.AddToDocument(doc, baseOnly)
    End Sub
End Class
