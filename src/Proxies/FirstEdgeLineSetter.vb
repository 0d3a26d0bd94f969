''' <summary>
''' Stores a curve in an Insert's DA2CSm1 property.
''' </summary>
Friend NotInheritable Class FirstEdgeLineSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA2CSm1 = value
    End Sub
End Class
