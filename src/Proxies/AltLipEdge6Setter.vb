''' <summary>
''' Apply stores the given Curve in the Insert's DA1CSl3 member, replacing it.
''' </summary>
Friend NotInheritable Class AltLipEdge6Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA1CSl3 = value
    End Sub
End Class
