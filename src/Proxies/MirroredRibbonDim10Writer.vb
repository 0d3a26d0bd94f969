''' <summary>
''' Assigns the Insert's DTCSlCPOuter linear dimension, which MirroredRibbonDim10Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim10Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSlCPOuter = value
    End Sub
End Class
