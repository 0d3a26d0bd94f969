''' <summary>
''' Returns the LayerHeelDimensionLines layer held by the given DocumentSettings, read directly.
''' </summary>
Friend NotInheritable Class SongSongLayerAccessor
    Friend Shared Function GetLayer(settings As DocumentSettings) As Rhino.DocObjects.Layer
        Return settings.LayerHeelDimensionLines
    End Function
End Class
