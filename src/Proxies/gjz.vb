''' <summary>
''' Sets the Insert's DMmCSlHeight to the supplied linear dimension, replacing the prior one.
''' </summary>
Friend NotInheritable Class gjz
    Friend Shared Sub ahqa(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSlHeight = value
    End Sub
End Class
