''' <summary>
''' Apply stores the curve in the DHCSm2 field of the given Insert.
''' </summary>
Friend NotInheritable Class LipEdge2Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DHCSm2 = value
    End Sub
End Class
