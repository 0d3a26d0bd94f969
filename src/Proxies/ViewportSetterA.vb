''' <summary>
''' Sets ConstructionGridVisible, the same property that ViewportGridSetter sets.
''' </summary>
Friend NotInheritable Class ViewportSetterA
    Friend Shared Sub SetValue(viewport As Rhino.Display.RhinoViewport, value As Boolean)
        viewport.ConstructionGridVisible = value
    End Sub
End Class
