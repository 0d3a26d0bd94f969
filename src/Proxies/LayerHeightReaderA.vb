''' <summary>
''' wsg returns the Last's LowerWasherCavityHeight, unchanged.
''' </summary>
Friend NotInheritable Class LayerHeightReaderA
    Friend Shared Function wsg(o As Last) As Double
        Return o.LowerWasherCavityHeight
    End Function
End Class
