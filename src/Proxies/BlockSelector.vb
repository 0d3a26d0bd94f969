''' <summary>
''' GetItem, GetLayer and Select all return the LayerHeelDimensions layer from DocumentSettings.
''' Select is written in brackets because Select is a reserved word in Visual Basic.
''' </summary>
Friend NotInheritable Class BlockSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelDimensions
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelDimensions
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelDimensions
    End Function
End Class
