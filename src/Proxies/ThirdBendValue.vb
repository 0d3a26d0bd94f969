''' <summary>
''' Reads the Double A2CSlCPInner, separate from its DA2CSlCPInner dimension.
''' </summary>
Friend NotInheritable Class ThirdBendValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2CSlCPInner
    End Function
End Class
