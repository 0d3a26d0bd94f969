''' <summary>
''' Writes the supplied curve into the Insert's DMmCSm2 property with no checks.
''' </summary>
Friend NotInheritable Class gki
    Friend Shared Sub ahqs(o As Insert, value As Rhino.Geometry.Curve)
        o.DMmCSm2 = value
    End Sub
End Class
