''' <summary>
''' Forwards to the part's own Highlight with the given Rhino document, adding nothing.
''' </summary>
Friend NotInheritable Class LastHighlighter
    Friend Shared Sub Highlight(part As Last, doc As Rhino.RhinoDoc)
        part.Highlight(doc)
    End Sub
End Class
