''' <summary>
''' Returns the Insert's DA2CSmCPOuter dimension; SecondBendDimSetter writes it.
''' </summary>
Friend NotInheritable Class SecondBendDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSmCPOuter
    End Function
End Class
