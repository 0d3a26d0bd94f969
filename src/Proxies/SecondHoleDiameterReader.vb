''' <summary>
''' Returns the Last's LockScrewNeckHoleDiamter value through the method wto.
''' </summary>
Friend NotInheritable Class SecondHoleDiameterReader
    Friend Shared Function wto(o As Last) As Double
        Return o.LockScrewNeckHoleDiamter
    End Function
End Class
