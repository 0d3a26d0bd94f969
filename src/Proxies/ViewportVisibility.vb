''' <summary>
''' Both members return True when the viewport uses parallel projection; the result says nothing
''' about whether the viewport is visible.
''' </summary>
Friend NotInheritable Class ViewportVisibility
    Friend Shared Function IsVisible(viewport As Rhino.Display.RhinoViewport) As Boolean
        Return viewport.IsParallelProjection
    End Function
    Friend Shared Function GetState(viewport As Rhino.Display.RhinoViewport) As Boolean
        Return viewport.IsParallelProjection
    End Function
End Class
