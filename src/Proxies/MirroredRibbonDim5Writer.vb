''' <summary>
''' Assigns the Insert's DTCSmCPInner linear dimension, which MirroredRibbonDim5Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim5Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSmCPInner = value
    End Sub
End Class
