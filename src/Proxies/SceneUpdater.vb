''' <summary>
''' Asks every view of the document to redraw its display.
''' </summary>
Friend NotInheritable Class SceneUpdater
    Friend Shared Sub Update(doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
End Class
