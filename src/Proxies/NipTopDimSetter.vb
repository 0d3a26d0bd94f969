''' <summary>
''' Assigns the given linear dimension to an Insert's DA2CSmCPNormal; NipTopDimGetter reads the same
''' member back.
''' </summary>
Friend NotInheritable Class NipTopDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA2CSmCPNormal = value
    End Sub
End Class
