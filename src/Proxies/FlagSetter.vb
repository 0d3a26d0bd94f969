''' <summary>
''' SetVisible, SetFlag and SetEnabled all write the value into the layer's IsLocked property, so
''' passing True locks the layer.
''' </summary>
Friend NotInheritable Class FlagSetter
    Friend Shared Sub SetVisible(layer As Rhino.DocObjects.Layer, value As Boolean)
        layer.IsLocked = value
    End Sub
    Friend Shared Sub SetFlag(layer As Rhino.DocObjects.Layer, value As Boolean)
        layer.IsLocked = value
    End Sub
    Friend Shared Sub SetEnabled(layer As Rhino.DocObjects.Layer, value As Boolean)
        layer.IsLocked = value
    End Sub
End Class
