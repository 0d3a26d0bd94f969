''' <summary>
''' Invoke returns SecondaryFactorMult; LapSizeYSetter writes SecondaryFactor on the same Insert
''' type.
''' </summary>
Friend NotInheritable Class LapMultYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.SecondaryFactorMult
    End Function
End Class
