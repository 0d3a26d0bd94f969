''' <summary>
''' Reports the PreviousIsLayerLastCurvesVisible setting stored on the given DocumentSettings.
''' </summary>
Friend NotInheritable Class CurveFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerLastCurvesVisible
    End Function
End Class
