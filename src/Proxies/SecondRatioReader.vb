''' <summary>
''' Returns the Last's PercentAlongLastBottomWidthOfCutPosition value through the method wrg.
''' </summary>
Friend NotInheritable Class SecondRatioReader
    Friend Shared Function wrg(o As Last) As Double
        Return o.PercentAlongLastBottomWidthOfCutPosition
    End Function
End Class
