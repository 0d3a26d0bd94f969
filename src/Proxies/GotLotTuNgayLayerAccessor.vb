''' <summary>
''' Returns the heel surfaces layer held in DocumentSettings, as it is stored.
''' </summary>
Friend NotInheritable Class GotLotTuNgayLayerAccessor
    Friend Shared Function GetLayer(settings As DocumentSettings) As Rhino.DocObjects.Layer
        Return settings.LayerHeelSurfaces
    End Function
End Class
