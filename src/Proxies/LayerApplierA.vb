Friend NotInheritable Class LayerApplierA
    Friend Shared Function Apply(layers As Rhino.DocObjects.Tables.LayerTable, index As Integer, view As Rhino.Display.RhinoView, quiet As Boolean) As Boolean
        Return layers.SetCurrentLayerIndex(index, quiet)
    End Function
End Class
