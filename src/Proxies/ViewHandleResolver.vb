''' <summary>
''' Both members return the view's ActiveViewport, so the result depends on which viewport is active
''' at call time.
''' </summary>
Friend NotInheritable Class ViewHandleResolver
    Friend Shared Function GetViewport(view As Rhino.Display.RhinoView) As Rhino.Display.RhinoViewport
        Return view.ActiveViewport
    End Function
    Friend Shared Function Resolve(view As Rhino.Display.RhinoView) As Rhino.Display.RhinoViewport
        Return view.ActiveViewport
    End Function
End Class
