''' <summary>
''' Writes ThymbolFixingScrewHoleDiameter; LastPinDiameterReader reads the same property back.
''' </summary>
Friend NotInheritable Class LastParamSetterE
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.ThymbolFixingScrewHoleDiameter = value
    End Sub
End Class
