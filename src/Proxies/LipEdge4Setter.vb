''' <summary>
''' Apply stores the curve in the DHCSl1 field of the given Insert.
''' </summary>
Friend NotInheritable Class LipEdge4Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DHCSl1 = value
    End Sub
End Class
