''' <summary>
''' Returns the LayerInsertSurfaces layer held by a DocumentSettings. All six methods have the same
''' body, so despite names such as SelectTexts, GetControl or GetObjects, none selects texts,
''' controls or objects. Each returns whatever layer object the settings currently hold.
''' </summary>
Friend NotInheritable Class TextSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertSurfaces
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertSurfaces
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertSurfaces
    End Function
    Friend Shared Function SelectTexts(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertSurfaces
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertSurfaces
    End Function
    Friend Shared Function GetObjects(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertSurfaces
    End Function
End Class
