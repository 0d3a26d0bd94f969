''' <summary>
''' Apply stores the curve in the DHCSm3 field of the given Insert.
''' </summary>
Friend NotInheritable Class LipEdge3Setter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DHCSm3 = value
    End Sub
End Class
