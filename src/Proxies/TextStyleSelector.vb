''' <summary>
''' Returns the LayerInsertDimensionLines layer held by a DocumentSettings. All six methods have the
''' same body, so despite names such as SelectTextStyles, GetControl or GetObjects, none selects
''' styles, controls or objects. Each returns whatever layer object the settings currently hold at
''' the time of the call.
''' </summary>
Friend NotInheritable Class TextStyleSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensionLines
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensionLines
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensionLines
    End Function
    Friend Shared Function SelectTextStyles(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensionLines
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensionLines
    End Function
    Friend Shared Function GetObjects(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensionLines
    End Function
End Class
