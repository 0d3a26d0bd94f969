''' <summary>
''' Both members show or hide the viewport's construction grid by setting ConstructionGridVisible,
''' as ViewportSetterA also does.
''' </summary>
Friend NotInheritable Class ViewportGridSetter
    Friend Shared Sub SetEnabled(viewport As Rhino.Display.RhinoViewport, value As Boolean)
        viewport.ConstructionGridVisible = value
    End Sub
    Friend Shared Sub SetVisible(viewport As Rhino.Display.RhinoViewport, value As Boolean)
        viewport.ConstructionGridVisible = value
    End Sub
End Class
