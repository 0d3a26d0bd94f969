''' <summary>
''' Returns the PreviousIsLayerInsertDimensionLinesVisible settings flag without changing it.
''' </summary>
Friend NotInheritable Class ViewFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerInsertDimensionLinesVisible
    End Function
End Class
