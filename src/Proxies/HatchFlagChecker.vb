''' <summary>
''' Reports the PreviousIsLayerInsertDimensionsVisible flag kept in DocumentSettings.
''' </summary>
Friend NotInheritable Class HatchFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerInsertDimensionsVisible
    End Function
End Class
