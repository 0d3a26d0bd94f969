''' <summary>
''' Six members with unrelated names that each return the same Layer,
''' DocumentSettings.LayerLastDimensionLines. None of them selects or changes anything, so any of
''' the six can be used wherever that layer is read.
''' </summary>
Friend NotInheritable Class ViewSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensionLines
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensionLines
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensionLines
    End Function
    Friend Shared Function SelectViews(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensionLines
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensionLines
    End Function
    Friend Shared Function GetObjects(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensionLines
    End Function
End Class
