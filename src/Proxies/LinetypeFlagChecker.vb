''' <summary>
''' Reports PreviousIsLayerFootVisible from the settings, which is the flag MaterialWriter sets.
''' </summary>
Friend NotInheritable Class LinetypeFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerFootVisible
    End Function
End Class
