''' <summary>
''' Adds the layer to the table and returns its new index, or -1 on failure.
''' </summary>
Friend NotInheritable Class LayerAdder
    Friend Shared Function Add(layers As Rhino.DocObjects.Tables.LayerTable, layer As Rhino.DocObjects.Layer) As Integer
        Return layers.Add(layer)
    End Function
End Class
