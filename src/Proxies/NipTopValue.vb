''' <summary>
''' Returns an Insert's A2CSmCPNormal as a Double, the plain number that sits beside the
''' DA2CSmCPNormal dimension.
''' </summary>
Friend NotInheritable Class NipTopValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSmCPNormal
    End Function
End Class
