''' <summary>
''' Calls the insert's Highlight method with the given document and returns nothing.
''' </summary>
Friend NotInheritable Class InsertHighlighter
    Friend Shared Sub Highlight(part As Insert, doc As Rhino.RhinoDoc)
        part.Highlight(doc)
    End Sub
End Class
