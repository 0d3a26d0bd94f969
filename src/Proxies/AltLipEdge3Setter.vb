''' <summary>
''' Apply stores the given Curve in the Insert's DA1CSm3 member, replacing it.
''' </summary>
Friend NotInheritable Class AltLipEdge3Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA1CSm3 = value
    End Sub
End Class
