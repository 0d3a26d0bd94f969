''' <summary>
''' Returns the Insert's DTCSmHeight linear dimension, which MirroredRibbonDim2Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim2Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSmHeight
    End Function
End Class
