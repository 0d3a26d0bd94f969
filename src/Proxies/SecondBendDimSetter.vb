''' <summary>
''' Sets DA2CSmCPOuter, which SecondBendDimGetter reads back.
''' </summary>
Friend NotInheritable Class SecondBendDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSmCPOuter = value
    End Sub
End Class
