''' <summary>
''' Assigns the Insert's DTCSlHeight linear dimension, which MirroredRibbonDim3Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim3Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSlHeight = value
    End Sub
End Class
