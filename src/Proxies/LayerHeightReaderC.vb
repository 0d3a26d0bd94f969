''' <summary>
''' wsk returns the Last's ThicknessAboveFasteners, unchanged.
''' </summary>
Friend NotInheritable Class LayerHeightReaderC
    Friend Shared Function wsk(o As Last) As Double
        Return o.ThicknessAboveFasteners
    End Function
End Class
