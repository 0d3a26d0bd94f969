''' <summary>
''' Assigns value to the Insert's DA2CSlCPOuter, which FourthBendDimGetter reads back.
''' </summary>
Friend NotInheritable Class FourthBendDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSlCPOuter = value
    End Sub
End Class
