''' <summary>
''' Writes the given linear dimension into the Insert's DMlCSlHeight, overwriting the prior value.
''' </summary>
Friend NotInheritable Class giz
    Friend Shared Sub ahoa(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSlHeight = value
    End Sub
End Class
