''' <summary>
''' Stores a curve in an Insert's DA2CSl1, replacing the curve it held before.
''' </summary>
Friend NotInheritable Class BaseEdgeLineSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA2CSl1 = value
    End Sub
End Class
