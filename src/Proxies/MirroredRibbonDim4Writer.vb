''' <summary>
''' Assigns the Insert's DTCSCenterOffset linear dimension, which MirroredRibbonDim4Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim4Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSCenterOffset = value
    End Sub
End Class
