''' <summary>
''' Returns the table's layer at index; the index usually comes from LayerAdder or LayerLookup2.
''' </summary>
Friend NotInheritable Class LayerIndexer
    Friend Shared Function GetItem(layers As Rhino.DocObjects.Tables.LayerTable, index As Integer) As Rhino.DocObjects.Layer
        Return layers(index)
    End Function
End Class

