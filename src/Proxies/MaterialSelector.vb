''' <summary>
''' Returns the LayerHeelCurves layer of the given settings.
''' </summary>
Friend NotInheritable Class MaterialSelector
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelCurves
    End Function
End Class
