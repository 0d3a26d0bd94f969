''' <summary>
''' Returns ThymbolDiameter, the same member LastGetter01.GetValue reads.
''' </summary>
Friend NotInheritable Class LastHoleDiameterReader
    Friend Shared Function GetHoleDiameter(o As Last) As Double
        Return o.ThymbolDiameter
    End Function
End Class
