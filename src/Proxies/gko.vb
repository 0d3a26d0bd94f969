''' <summary>
''' Writes the given curve into the Insert's DMmCSl1, replacing the earlier curve.
''' </summary>
Friend NotInheritable Class gko
    Friend Shared Sub ahre(o As Insert, value As Rhino.Geometry.Curve)
        o.DMmCSl1 = value
    End Sub
End Class
