''' <summary>
''' Stores the given Curve in the Insert's DA2CSl2 property.
''' </summary>
Friend NotInheritable Class SideEdgeLineSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA2CSl2 = value
    End Sub
End Class
