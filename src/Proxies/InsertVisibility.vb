''' <summary>
''' Passes the document and flag to SetObjectsVisible, which is a separate call from the
''' SetOutlineVisible used by InsertOutlineVisibility.
''' </summary>
Friend NotInheritable Class InsertVisibility
    Friend Shared Sub SetVisible(part As Insert, doc As Rhino.RhinoDoc, visible As Boolean)
        part.SetObjectsVisible(doc, visible)
    End Sub
End Class
