''' <summary>
''' Write and SetEnabled both store the flag in PreviousIsLayerFootCurvesVisible, and they behave
''' identically.
''' </summary>
Friend NotInheritable Class LightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootCurvesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootCurvesVisible = value
    End Sub
End Class
