''' <summary>
''' Write and SetEnabled both store the flag in PreviousIsLayerLastVisible, and they behave
''' identically.
''' </summary>
Friend NotInheritable Class LineWeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastVisible = value
    End Sub
End Class
