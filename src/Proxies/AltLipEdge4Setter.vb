''' <summary>
''' Apply stores the given Curve in the Insert's DA1CSl1 member, replacing it.
''' </summary>
Friend NotInheritable Class AltLipEdge4Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA1CSl1 = value
    End Sub
End Class
