''' <summary>
''' Write and SetEnabled both store value in PreviousIsLayerLastDimensionsVisible, a different
''' property from the one LayerFlagChecker reads.
''' </summary>
Friend NotInheritable Class LayerWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastDimensionsVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastDimensionsVisible = value
    End Sub
End Class
