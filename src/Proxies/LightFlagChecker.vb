''' <summary>
''' Returns the settings' PreviousIsLayerFootSurfacesOrigVisible flag, unchanged.
''' </summary>
Friend NotInheritable Class LightFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerFootSurfacesOrigVisible
    End Function
End Class
