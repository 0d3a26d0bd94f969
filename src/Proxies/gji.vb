''' <summary>
''' Stores the passed curve in the Insert's DMlCSm2, overwriting any curve held before.
''' </summary>
Friend NotInheritable Class gji
    Friend Shared Sub ahos(o As Insert, value As Rhino.Geometry.Curve)
        o.DMlCSm2 = value
    End Sub
End Class
