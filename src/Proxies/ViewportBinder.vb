''' <summary>
''' Three members that each maximize the view when given True and un-maximize it when given False,
''' by setting RhinoView.Maximized.
''' </summary>
Friend NotInheritable Class ViewportBinder
    Friend Shared Sub Maximize(view As Rhino.Display.RhinoView, value As Boolean)
        view.Maximized = value
    End Sub
    Friend Shared Sub SetMaximized(view As Rhino.Display.RhinoView, value As Boolean)
        view.Maximized = value
    End Sub
    Friend Shared Sub Bind(view As Rhino.Display.RhinoView, value As Boolean)
        view.Maximized = value
    End Sub
End Class
