''' <summary>
''' Invoke reads CustomFactor, not the CustomFactorMult property that CustomFactorMultSetter writes.
''' </summary>
Friend NotInheritable Class CustomFactorGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CustomFactor
    End Function
End Class
