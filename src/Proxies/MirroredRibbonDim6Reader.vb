''' <summary>
''' Returns the Insert's DTCSmCPOuter linear dimension, which MirroredRibbonDim6Writer assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim6Reader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DTCSmCPOuter
    End Function
End Class
