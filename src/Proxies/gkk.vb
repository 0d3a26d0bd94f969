''' <summary>
''' Sets the Insert's DMmCSlCPInner to the passed linear dimension, replacing the prior value.
''' </summary>
Friend NotInheritable Class gkk
    Friend Shared Sub ahqw(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSlCPInner = value
    End Sub
End Class
