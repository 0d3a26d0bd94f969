''' <summary>
''' Write and SetEnabled both store the PreviousIsLayerInsertDimensionLinesVisible flag in
''' DocumentSettings, so either call has the same effect.
''' </summary>
Friend NotInheritable Class BlockWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertDimensionLinesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertDimensionLinesVisible = value
    End Sub
End Class
