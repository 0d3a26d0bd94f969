''' <summary>
''' Apply stores the given Curve in the Insert's DA1CSm1 member, replacing it.
''' </summary>
Friend NotInheritable Class AltLipEdge1Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA1CSm1 = value
    End Sub
End Class
