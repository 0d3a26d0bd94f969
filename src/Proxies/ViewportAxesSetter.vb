''' <summary>
''' Both members show or hide the viewport's construction axes by setting ConstructionAxesVisible to
''' the given value.
''' </summary>
Friend NotInheritable Class ViewportAxesSetter
    Friend Shared Sub SetEnabled(viewport As Rhino.Display.RhinoViewport, value As Boolean)
        viewport.ConstructionAxesVisible = value
    End Sub
    Friend Shared Sub SetVisible(viewport As Rhino.Display.RhinoViewport, value As Boolean)
        viewport.ConstructionAxesVisible = value
    End Sub
End Class
