''' <summary>
''' Redraws the one given view through RhinoView.Redraw.
''' </summary>
Friend NotInheritable Class ViewRedraw
    Friend Shared Sub Redraw(view As Rhino.Display.RhinoView)
        view.Redraw()
    End Sub
End Class
