''' <summary>
''' Six shared methods under different names, each returning LayerFootSurfaces, not
''' LayerFootSurfacesOrig, from the given DocumentSettings. Any one can replace another. Nothing is
''' stored between calls, so each reflects the settings as they are when it runs.
''' </summary>
Friend NotInheritable Class LayerNameMapperD
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfaces
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfaces
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfaces
    End Function
    Friend Shared Function MapLayerNames(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfaces
    End Function
    Friend Shared Function Map(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfaces
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfaces
    End Function
End Class
