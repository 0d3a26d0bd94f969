''' <summary>
''' Each of the five methods returns the same layer, the settings' LayerLastCurves, so any of them
''' can replace another; each reads the property directly, so the settings object must not be
''' Nothing.
''' </summary>
Friend NotInheritable Class CurveSelector
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastCurves
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastCurves
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastCurves
    End Function
    Friend Shared Function SelectCurves(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastCurves
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerLastCurves
    End Function
End Class
