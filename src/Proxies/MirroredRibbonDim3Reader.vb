''' <summary>
''' Returns the Insert's DTCSlHeight linear dimension, which MirroredRibbonDim3Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim3Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSlHeight
    End Function
End Class
