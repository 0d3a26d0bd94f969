''' <summary>
''' Both members store the Boolean in PreviousIsLayerInsertDimensionsVisible, a different flag from
''' the DimensionLines one that ViewFlagChecker reads.
''' </summary>
Friend NotInheritable Class ViewWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertDimensionsVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertDimensionsVisible = value
    End Sub
End Class
