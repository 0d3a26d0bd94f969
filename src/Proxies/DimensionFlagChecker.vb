''' <summary>
''' Reports the PreviousIsLayerInsertVisible flag held by the given DocumentSettings.
''' </summary>
Friend NotInheritable Class DimensionFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerInsertVisible
    End Function
End Class
