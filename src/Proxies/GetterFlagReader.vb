''' <summary>
''' Reports the PreviousIsLayerLastSurfacesVisible flag stored in DocumentSettings, unchanged.
''' </summary>
Friend NotInheritable Class GetterFlagReader
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerLastSurfacesVisible
    End Function
End Class
