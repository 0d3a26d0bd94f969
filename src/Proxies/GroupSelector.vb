''' <summary>
''' Gives the insert curves layer from DocumentSettings under six different method names. All six
''' return LayerInsertCurves unchanged, so whichever name a caller uses, it gets the same layer.
''' </summary>
Friend NotInheritable Class GroupSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertCurves
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertCurves
    End Function
    ''' <summary>
    ''' Select is written in brackets because it is a Visual Basic keyword.
    ''' </summary>
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertCurves
    End Function
    Friend Shared Function SelectGroups(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertCurves
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertCurves
    End Function
    Friend Shared Function GetObjects(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerInsertCurves
    End Function
End Class
