''' <summary>
''' Returns the Rhino layer stored in the document settings' LayerBottom, exactly as the settings
''' hold it.
''' </summary>
Friend NotInheritable Class NoiGotLotBuLayerAccessor
    Friend Shared Function GetLayer(settings As DocumentSettings) As Rhino.DocObjects.Layer
        Return settings.LayerBottom
    End Function
End Class
