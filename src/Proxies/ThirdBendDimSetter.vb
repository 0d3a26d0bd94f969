''' <summary>
''' Stores a LinearDimension in DA2CSlCPInner, which ThirdBendDimGetter reads back.
''' </summary>
Friend NotInheritable Class ThirdBendDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSlCPInner = value
    End Sub
End Class
