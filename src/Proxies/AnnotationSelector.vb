''' <summary>
''' GetObjects returns the LayerHeelDimensions layer from the settings, not a set of objects.
''' </summary>
Friend NotInheritable Class AnnotationSelector
    Friend Shared Function GetObjects(s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelDimensions
    End Function
End Class
