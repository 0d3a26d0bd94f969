''' <summary>
''' Assigns the Insert's DTCSlCPInner linear dimension, which MirroredRibbonDim9Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim9Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSlCPInner = value
    End Sub
End Class
