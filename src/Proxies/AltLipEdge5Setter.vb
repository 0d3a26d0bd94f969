''' <summary>
''' Apply stores the given Curve in the Insert's DA1CSl2 member, replacing it.
''' </summary>
Friend NotInheritable Class AltLipEdge5Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA1CSl2 = value
    End Sub
End Class
