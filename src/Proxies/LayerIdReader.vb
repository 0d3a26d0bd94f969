''' <summary>
''' Returns the layer's table Index, just as LayerIndexReader.GetIndex does.
''' </summary>
Friend NotInheritable Class LayerIdReader
    Friend Shared Function Read(layer As Rhino.DocObjects.Layer) As Integer
        Return layer.Index
    End Function
End Class
