''' <summary>
''' Returns the Insert's DTCSmCPInner linear dimension, which MirroredRibbonDim5Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim5Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSmCPInner
    End Function
End Class
