''' <summary>
''' Returns the Insert's DTCSCenterOffset linear dimension, which MirroredRibbonDim4Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim4Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSCenterOffset
    End Function
End Class
