Friend NotInheritable Class InstanceHolder080
    Friend Shared Function GetFlag(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsActive(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsVisible(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
End Class

