''' <summary>
''' Returns the Insert's A2CSmCPOuter number, which sits beside the DA2CSmCPOuter dimension.
''' </summary>
Friend NotInheritable Class SecondBendValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSmCPOuter
    End Function
End Class
