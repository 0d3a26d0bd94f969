''' <summary>
''' Writes the Insert's DA3CSmHeight dimension, which RibbonDim2Reader reads.
''' </summary>
Friend NotInheritable Class RibbonDim2Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSmHeight = value
    End Sub
End Class
