''' <summary>
''' Assigns the passed linear dimension to the Insert's DMmDepth, overwriting the prior value.
''' </summary>
Friend NotInheritable Class gjv
    Friend Shared Sub ahps(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmDepth = value
    End Sub
End Class
