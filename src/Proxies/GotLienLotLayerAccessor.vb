''' <summary>
''' Returns the heel curves layer held in DocumentSettings, as it is stored.
''' </summary>
Friend NotInheritable Class GotLienLotLayerAccessor
    Friend Shared Function GetLayer(settings As DocumentSettings) As Rhino.DocObjects.Layer
        Return settings.LayerHeelCurves
    End Function
End Class
