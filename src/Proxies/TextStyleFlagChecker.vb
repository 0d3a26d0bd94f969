''' <summary>
''' Returns the stored PreviousIsLayerInsertSurfacesVisible flag from a DocumentSettings.
''' </summary>
Friend NotInheritable Class TextStyleFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerInsertSurfacesVisible
    End Function
End Class
