''' <summary>
''' Apply stores the curve in the DHCSl2 field of the given Insert.
''' </summary>
Friend NotInheritable Class LipEdge5Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DHCSl2 = value
    End Sub
End Class
