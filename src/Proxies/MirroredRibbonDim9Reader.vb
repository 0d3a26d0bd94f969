''' <summary>
''' Returns the Insert's DTCSlCPInner linear dimension, which MirroredRibbonDim9Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim9Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSlCPInner
    End Function
End Class
