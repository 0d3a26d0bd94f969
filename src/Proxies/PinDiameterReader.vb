''' <summary>
''' Reads a Last's SpringPinHoleDiameter as stored.
''' </summary>
Friend NotInheritable Class PinDiameterReader
    Friend Shared Function Read(o As Last) As Double
        Return o.SpringPinHoleDiameter
    End Function
End Class
