''' <summary>
''' Assigns the passed curve to the Insert's DMmCSm1, replacing whatever curve it held.
''' </summary>
Friend NotInheritable Class gkh
    Friend Shared Sub ahqq(o As Insert, value As Rhino.Geometry.Curve)
        o.DMmCSm1 = value
    End Sub
End Class
