''' <summary>
''' Assigns the supplied curve to the Insert's DMmCSl3, overwriting any prior curve.
''' </summary>
Friend NotInheritable Class gkq
    Friend Shared Sub ahri(o As Insert, value As Rhino.Geometry.Curve)
        o.DMmCSl3 = value
    End Sub
End Class
