''' <summary>
''' IsVisible returns the layer's IsLocked flag as its Boolean result.
''' </summary>
Friend NotInheritable Class LayerVisibilityReader
    Friend Shared Function IsVisible(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsLocked
    End Function
End Class
