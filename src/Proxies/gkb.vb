''' <summary>
''' Writes the passed linear dimension into the Insert's DMmCSCenterOffset property as given.
''' </summary>
Friend NotInheritable Class gkb
    Friend Shared Sub ahqe(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSCenterOffset = value
    End Sub
End Class
