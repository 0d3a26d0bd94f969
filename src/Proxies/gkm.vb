''' <summary>
''' Assigns the supplied linear dimension to the Insert's DMmCSlCPOuter property as given.
''' </summary>
Friend NotInheritable Class gkm
    Friend Shared Sub ahra(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSlCPOuter = value
    End Sub
End Class
