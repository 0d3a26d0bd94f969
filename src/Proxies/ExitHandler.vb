Friend NotInheritable Class ExitHandler
    Friend Shared Sub abqa(doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
End Class
