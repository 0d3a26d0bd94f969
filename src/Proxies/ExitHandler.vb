''' <summary>
''' abqa, Run, Execute and Complete each do one thing: they ask every view of the given document to
''' redraw. Any of the four can stand in for another.
''' </summary>
Friend NotInheritable Class ExitHandler
    Friend Shared Sub abqa(doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
    Friend Shared Sub Run(ByVal doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
    Friend Shared Sub Execute(ByVal doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
    Friend Shared Sub Complete(ByVal doc As Rhino.RhinoDoc)
        doc.Views.Redraw()
    End Sub
End Class
