''' <summary>
''' Stores a linear dimension in an Insert's DA2CSmCPInner, which FirstBendDimGetter reads.
''' </summary>
Friend NotInheritable Class FirstBendDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSmCPInner = value
    End Sub
End Class
