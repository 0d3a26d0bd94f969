''' <summary>
''' Assigns the Insert's DTDepth linear dimension, which MirroredRibbonDim1Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim1Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTDepth = value
    End Sub
End Class
