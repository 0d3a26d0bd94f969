''' <summary>
''' Both subs set the settings' PreviousIsLayerLastSurfacesVisible flag to value, whichever name the
''' caller uses.
''' </summary>
Friend NotInheritable Class ColorWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastSurfacesVisible = value
    End Sub
    Friend Shared Sub SetEnabled(s As DocumentSettings, value As Boolean)
        s.PreviousIsLayerLastSurfacesVisible = value
    End Sub
End Class
