''' <summary>
''' Invoke returns CustomFactorMult from an Insert; LapSizeXSetter writes the matching CustomFactor.
''' </summary>
Friend NotInheritable Class LapMultXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CustomFactorMult
    End Function
End Class
