''' <summary>
''' Six shared methods, GetItem, GetLayer, Select, MapLayerNames, GetControl and Map, each returning
''' LayerFootSurfacesOrig from the given settings. They are interchangeable. No value is kept
''' between calls, so the result always matches the settings at the moment of the call.
''' </summary>
Friend NotInheritable Class LayerNameMapperC
    Friend Shared Function GetItem(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfacesOrig
    End Function
    Friend Shared Function GetLayer(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfacesOrig
    End Function
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfacesOrig
    End Function
    Friend Shared Function MapLayerNames(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfacesOrig
    End Function
    Friend Shared Function GetControl(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfacesOrig
    End Function
    Friend Shared Function Map(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerFootSurfacesOrig
    End Function
End Class
