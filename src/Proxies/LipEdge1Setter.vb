''' <summary>
''' Apply stores the curve in the DHCSm1 field of the given Insert.
''' </summary>
Friend NotInheritable Class LipEdge1Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DHCSm1 = value
    End Sub
End Class
