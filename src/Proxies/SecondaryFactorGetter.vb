''' <summary>
''' Returns the SecondaryFactor Double of the given Insert.
''' </summary>
Friend NotInheritable Class SecondaryFactorGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.SecondaryFactor
    End Function
End Class
