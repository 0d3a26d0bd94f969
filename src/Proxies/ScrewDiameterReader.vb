''' <summary>
''' Returns the Last's LockScrewHeadHoleDiamter through the wti method.
''' </summary>
Friend NotInheritable Class ScrewDiameterReader
    Friend Shared Function wti(o As Last) As Double
        Return o.LockScrewHeadHoleDiamter
    End Function
End Class
