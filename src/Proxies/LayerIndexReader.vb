Friend NotInheritable Class LayerIndexReader
    Friend Shared Function GetIndex(layer As Rhino.DocObjects.Layer) As Integer
        Return layer.Index
    End Function
End Class
