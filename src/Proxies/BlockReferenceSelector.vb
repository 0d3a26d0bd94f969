''' <summary>
''' Returns the PreviousIsLayerLastVisible flag held in DocumentSettings, without changing it.
''' </summary>
Friend NotInheritable Class BlockReferenceSelector
    Friend Shared Function IsChecked(s As DocumentSettings) As Boolean
        Return s.PreviousIsLayerLastVisible
    End Function
End Class
