''' <summary>
''' LayerLookup2 has three shared methods, Find, FindIndex and FindLayer, that make the same
''' LayerTable.Find call and return its Integer index. ignoreDeletedLayers passes through unchanged,
''' so any of the three can stand in for another.
''' </summary>
Friend NotInheritable Class LayerLookup2
    Friend Shared Function Find(layers As Rhino.DocObjects.Tables.LayerTable, layerName As String, ignoreDeletedLayers As Boolean) As Integer
        Return layers.Find(layerName, ignoreDeletedLayers)
    End Function
    Friend Shared Function FindIndex(layers As Rhino.DocObjects.Tables.LayerTable, layerName As String, ignoreDeletedLayers As Boolean) As Integer
        Return layers.Find(layerName, ignoreDeletedLayers)
    End Function
    Friend Shared Function FindLayer(layers As Rhino.DocObjects.Tables.LayerTable, layerName As String, ignoreDeletedLayers As Boolean) As Integer
        Return layers.Find(layerName, ignoreDeletedLayers)
    End Function
End Class

