''' <summary>
''' Sets the Insert's DA3Depth dimension, the field that RibbonDim1Reader returns.
''' </summary>
Friend NotInheritable Class RibbonDim1Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DA3Depth = value
    End Sub
End Class
