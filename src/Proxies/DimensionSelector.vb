''' <summary>
''' Three aliases returning the LayerHeelSurfaces layer of the given DocumentSettings.
''' </summary>
Friend NotInheritable Class DimensionSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelSurfaces
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelSurfaces
    End Function
    ''' <summary>
    ''' Select is bracketed because it is a Visual Basic keyword.
    ''' </summary>
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelSurfaces
    End Function
End Class
