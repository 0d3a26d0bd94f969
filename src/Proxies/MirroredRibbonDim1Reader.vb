''' <summary>
''' Returns the Insert's DTDepth linear dimension, which MirroredRibbonDim1Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim1Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTDepth
    End Function
End Class
