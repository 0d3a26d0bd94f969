''' <summary>
''' Apply stores the curve in the DHCSl3 field of the given Insert.
''' </summary>
Friend NotInheritable Class LipEdge6Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DHCSl3 = value
    End Sub
End Class
