''' <summary>
''' Asks Rhino to redraw every view of the given document through doc.Views.Redraw.
''' </summary>
Friend NotInheritable Class DocumentRedrawer
    Friend Shared Sub Redraw(doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
End Class
