Friend NotInheritable Class LayerApplierB
    Friend Shared Sub Apply(layers As Rhino.DocObjects.Tables.LayerTable, index As Integer, view As Rhino.Display.RhinoView, visible As Boolean)
        layers(index).SetPerViewportVisible(view.ActiveViewportID, visible)
    End Sub
End Class
