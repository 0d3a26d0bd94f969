''' <summary>
''' Returns the layer held in LayerHeelSurfaces of the given DocumentSettings instance.
''' </summary>
Friend NotInheritable Class DimensionStyleSelector
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelSurfaces
    End Function
End Class
