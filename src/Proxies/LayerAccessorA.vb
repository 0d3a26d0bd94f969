''' <summary>
''' Returns LayerHeelSurfaces from the settings, the same layer LayerAccessorB returns.
''' </summary>
Friend NotInheritable Class LayerAccessorA
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelSurfaces
    End Function
End Class
