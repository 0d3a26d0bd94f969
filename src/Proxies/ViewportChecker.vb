''' <summary>
''' Both members return True when the viewport uses a perspective projection and False otherwise.
''' </summary>
Friend NotInheritable Class ViewportChecker
    Friend Shared Function IsChecked(viewport As Rhino.Display.RhinoViewport) As Boolean
        Return viewport.IsPerspectiveProjection
    End Function
    Friend Shared Function IsMarked(viewport As Rhino.Display.RhinoViewport) As Boolean
        Return viewport.IsPerspectiveProjection
    End Function
End Class
