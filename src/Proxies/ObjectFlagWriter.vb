''' <summary>
''' All four methods assign the value to the layer's IsVisible, including SetLocked. The layer's own
''' locking is left untouched. The change reaches the document once the layer is committed, which
''' ObjectSetter's methods do.
''' </summary>
Friend NotInheritable Class ObjectFlagWriter
    Friend Shared Sub SetVisible(layer As Rhino.DocObjects.Layer, value As Boolean)
        layer.IsVisible = value
    End Sub
    Friend Shared Sub Write(layer As Rhino.DocObjects.Layer, value As Boolean)
        layer.IsVisible = value
    End Sub
    Friend Shared Sub WriteFlag(layer As Rhino.DocObjects.Layer, value As Boolean)
        layer.IsVisible = value
    End Sub
    Friend Shared Sub SetLocked(layer As Rhino.DocObjects.Layer, value As Boolean)
        layer.IsVisible = value
    End Sub
End Class

