''' <summary>
''' Returns ThymbolFixingScrewHoleDiameter, the value LastParamSetterE and LastSetter05 assign.
''' </summary>
Friend NotInheritable Class LastPinDiameterReader
    Friend Shared Function GetPinDiameter(o As Last) As Double
        Return o.ThymbolFixingScrewHoleDiameter
    End Function
End Class
