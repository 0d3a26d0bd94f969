''' <summary>
''' Passes the document and the visibility flag to SetOutlineVisible on the given Insert.
''' </summary>
Friend NotInheritable Class InsertOutlineVisibility
    Friend Shared Sub SetVisible(part As Insert, doc As Rhino.RhinoDoc, visible As Boolean)
        part.SetOutlineVisible(doc, visible)
    End Sub
End Class
