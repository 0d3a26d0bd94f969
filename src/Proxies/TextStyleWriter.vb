''' <summary>
''' Both methods store value in PreviousIsLayerInsertCurvesVisible; SetEnabled changes only that one
''' flag.
''' </summary>
Friend NotInheritable Class TextStyleWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertCurvesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertCurvesVisible = value
    End Sub
End Class
