''' <summary>
''' GetItem, GetLayer, Select, SelectEntities and GetControl all return the same thing: the
''' settings' LayerLastDimensions layer. None of them selects or changes anything, so a caller can
''' use any one of them in place of another with the same result.
''' </summary>
Friend NotInheritable Class EntitySelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensions
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensions
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensions
    End Function
    Friend Shared Function SelectEntities(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensions
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastDimensions
    End Function
End Class
