''' <summary>
''' Read returns the linear dimension held in an Insert's DA2CSmCPInner.
''' </summary>
Friend NotInheritable Class FirstBendDimGetter
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA2CSmCPInner
    End Function
End Class
