''' <summary>
''' Assigns the supplied curve to the Insert's DMlCSl3, overwriting the earlier curve.
''' </summary>
Friend NotInheritable Class gjq
    Friend Shared Sub ahpi(o As Insert, value As Rhino.Geometry.Curve)
        o.DMlCSl3 = value
    End Sub
End Class
