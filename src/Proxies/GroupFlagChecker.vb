''' <summary>
''' Reports the PreviousIsLayerInsertCurvesVisible flag kept in DocumentSettings.
''' </summary>
Friend NotInheritable Class GroupFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerInsertCurvesVisible
    End Function
End Class
