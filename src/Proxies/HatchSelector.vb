''' <summary>
''' Gives the insert dimensions layer from DocumentSettings under five different method names. All
''' five return LayerInsertDimensions unchanged, so any of the names yields the same layer.
''' </summary>
Friend NotInheritable Class HatchSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensions
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensions
    End Function
    ''' <summary>
    ''' Select is written in brackets because it is a Visual Basic keyword.
    ''' </summary>
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensions
    End Function
    Friend Shared Function SelectHatches(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensions
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertDimensions
    End Function
End Class
