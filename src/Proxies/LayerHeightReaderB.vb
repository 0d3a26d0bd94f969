''' <summary>
''' wsi returns the Last's UpperWasherCavityHeight, unchanged.
''' </summary>
Friend NotInheritable Class LayerHeightReaderB
    Friend Shared Function wsi(o As Last) As Double
        Return o.UpperWasherCavityHeight
    End Function
End Class
