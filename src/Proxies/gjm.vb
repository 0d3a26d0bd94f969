''' <summary>
''' Assigns the supplied linear dimension to the Insert's DMlCSlCPOuter property as given.
''' </summary>
Friend NotInheritable Class gjm
    Friend Shared Sub ahpa(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSlCPOuter = value
    End Sub
End Class
