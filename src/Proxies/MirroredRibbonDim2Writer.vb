''' <summary>
''' Assigns the Insert's DTCSmHeight linear dimension, which MirroredRibbonDim2Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim2Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSmHeight = value
    End Sub
End Class
