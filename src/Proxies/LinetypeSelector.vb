''' <summary>
''' Returns the LayerHeelDimensionLines layer of the given settings.
''' </summary>
Friend NotInheritable Class LinetypeSelector
    Friend Shared Function [Select](s As DocumentSettings) As Rhino.DocObjects.Layer
        Return s.LayerHeelDimensionLines
    End Function
End Class
