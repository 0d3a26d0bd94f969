''' <summary>
''' Forwards the visibility flag and document to the Last's SetObjectsVisible.
''' </summary>
Friend NotInheritable Class LastVisibility
    Friend Shared Sub SetVisible(part As Last, doc As Rhino.RhinoDoc, visible As Boolean)
        part.SetObjectsVisible(doc, visible)
    End Sub
End Class
