Friend NotInheritable Class BottomHighlighter
    ''' <summary>
    ''' Asks the Bottom to highlight its own objects in the given document.
    ''' </summary>
    Friend Shared Sub Highlight(part As Bottom, doc As Rhino.RhinoDoc)
        part.Highlight(doc)
    End Sub
End Class
