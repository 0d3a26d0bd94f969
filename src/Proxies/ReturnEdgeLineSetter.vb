''' <summary>
''' Stores a curve into the Insert's DA2CSl3 field, replacing any earlier value.
''' </summary>
Friend NotInheritable Class ReturnEdgeLineSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA2CSl3 = value
    End Sub
End Class
