''' <summary>
''' Assigns the given curve to the Insert's DA2CSm4, replacing the previous one.
''' </summary>
Friend NotInheritable Class FourthEdgeLineSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA2CSm4 = value
    End Sub
End Class
