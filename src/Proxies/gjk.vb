''' <summary>
''' Sets the Insert's DMlCSlCPInner to the passed linear dimension, replacing the prior value.
''' </summary>
Friend NotInheritable Class gjk
    Friend Shared Sub ahow(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSlCPInner = value
    End Sub
End Class
