''' <summary>
''' Writes the supplied curve into the Insert's DMlCSm3 property with no checks.
''' </summary>
Friend NotInheritable Class gjj
    Friend Shared Sub ahou(o As Insert, value As Rhino.Geometry.Curve)
        o.DMlCSm3 = value
    End Sub
End Class
