''' <summary>
''' Sets ConstructionAxesVisible, the same property that ViewportAxesSetter sets.
''' </summary>
Friend NotInheritable Class ViewportSetterB
    Friend Shared Sub SetValue(viewport As Rhino.Display.RhinoViewport, value As Boolean)
        viewport.ConstructionAxesVisible = value
    End Sub
End Class
