''' <summary>
''' Sets an Insert's SecondaryFactorMult property to the given Double.
''' </summary>
Friend NotInheritable Class SecondaryFactorMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.SecondaryFactorMult = value
    End Sub
End Class
