''' <summary>
''' Returns PreviousIsLayerFootCurvesVisible, the flag that LightWriter stores.
''' </summary>
Friend NotInheritable Class MaterialFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerFootCurvesVisible
    End Function
End Class
