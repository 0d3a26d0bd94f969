''' <summary>
''' Write and SetEnabled both store the flag in PreviousIsLayerFootSurfacesVisible, and either call
''' has the same effect.
''' </summary>
Friend NotInheritable Class LinetypeWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootSurfacesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerFootSurfacesVisible = value
    End Sub
End Class
