''' <summary>
''' Assigns the passed linear dimension to the Insert's DMlCSCenterOffset property as given.
''' </summary>
Friend NotInheritable Class gjb
    Friend Shared Sub ahoe(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSCenterOffset = value
    End Sub
End Class
