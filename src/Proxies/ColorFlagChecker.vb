''' <summary>
''' Returns the settings' PreviousIsLayerLastDimensionsVisible flag as a Boolean.
''' </summary>
Friend NotInheritable Class ColorFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerLastDimensionsVisible
    End Function
End Class
