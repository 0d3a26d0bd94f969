''' <summary>
''' Stores a flag in PreviousIsLayerInsertSurfacesVisible on DocumentSettings; Write and SetEnabled
''' perform the identical assignment.
''' </summary>
Friend NotInheritable Class DimensionWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertSurfacesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerInsertSurfacesVisible = value
    End Sub
End Class
