''' <summary>
''' Invoke writes CustomFactorMult, and CustomFactorGetter reads the separate CustomFactor property.
''' </summary>
Friend NotInheritable Class CustomFactorMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CustomFactorMult = value
    End Sub
End Class
