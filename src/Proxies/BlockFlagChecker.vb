''' <summary>
''' Returns the PreviousIsLayerFootSurfacesVisible flag held in DocumentSettings, without changing
''' it.
''' </summary>
Friend NotInheritable Class BlockFlagChecker
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerFootSurfacesVisible
    End Function
End Class
