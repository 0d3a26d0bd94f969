''' <summary>
''' Stores the given curve in the Insert's DMmCSm3, overwriting the earlier curve.
''' </summary>
Friend NotInheritable Class gkj
    Friend Shared Sub ahqu(o As Insert, value As Rhino.Geometry.Curve)
        o.DMmCSm3 = value
    End Sub
End Class
