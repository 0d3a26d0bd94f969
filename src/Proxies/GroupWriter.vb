''' <summary>
''' Write and SetEnabled both store the flag into PreviousIsLayerLastDimensionLinesVisible, so
''' either call has the same effect.
''' </summary>
Friend NotInheritable Class GroupWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastDimensionLinesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastDimensionLinesVisible = value
    End Sub
End Class
