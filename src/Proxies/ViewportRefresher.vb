''' <summary>
''' Both members zoom the viewport to the extents of the visible objects through ZoomExtents and
''' return its success flag.
''' </summary>
Friend NotInheritable Class ViewportRefresher
    Friend Shared Function Refresh(viewport As Rhino.Display.RhinoViewport) As Boolean
        Return viewport.ZoomExtents()
    End Function
    Friend Shared Function ZoomExtents(viewport As Rhino.Display.RhinoViewport) As Boolean
        Return viewport.ZoomExtents()
    End Function
End Class
