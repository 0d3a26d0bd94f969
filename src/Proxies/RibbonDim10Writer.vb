''' <summary>
''' Sets the Insert's DA3CSlCPOuter dimension, which RibbonDim10Reader reads back.
''' </summary>
Friend NotInheritable Class RibbonDim10Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3CSlCPOuter = value
    End Sub
End Class
