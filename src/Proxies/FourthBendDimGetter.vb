''' <summary>
''' Returns the Insert's DA2CSlCPOuter dimension; FourthBendDimSetter writes the same member.
''' </summary>
Friend NotInheritable Class FourthBendDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSlCPOuter
    End Function
End Class
