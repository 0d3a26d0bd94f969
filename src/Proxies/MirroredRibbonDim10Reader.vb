''' <summary>
''' Returns the Insert's DTCSlCPOuter linear dimension, which MirroredRibbonDim10Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim10Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSlCPOuter
    End Function
End Class
