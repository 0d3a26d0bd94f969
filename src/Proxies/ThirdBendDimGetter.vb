''' <summary>
''' Returns the DA2CSlCPInner dimension that ThirdBendDimSetter stores.
''' </summary>
Friend NotInheritable Class ThirdBendDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSlCPInner
    End Function
End Class
