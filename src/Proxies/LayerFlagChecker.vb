''' <summary>
''' Returns PreviousIsLayerLastDimensionLinesVisible, not the similarly named property that
''' LayerWriter sets.
''' </summary>
Friend NotInheritable Class LayerFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerLastDimensionLinesVisible
    End Function
End Class
