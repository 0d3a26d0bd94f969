''' <summary>
''' Returns LayerHeelDimensions from DocumentSettings, the same layer ControlSelectorC reads.
''' </summary>
Friend NotInheritable Class CopTenLayerAccessor
    Friend Shared Function GetLayer(settings As DocumentSettings) As Rhino.DocObjects.Layer
        Return settings.LayerHeelDimensions
    End Function
End Class
