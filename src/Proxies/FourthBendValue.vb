''' <summary>
''' Returns the Insert's numeric A2CSlCPOuter, which is distinct from the DA2CSlCPOuter dimension
''' object.
''' </summary>
Friend NotInheritable Class FourthBendValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSlCPOuter
    End Function
End Class
