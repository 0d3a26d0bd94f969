''' <summary>
''' Assigns the Insert's DTCSmCPOuter linear dimension, which MirroredRibbonDim6Reader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonDim6Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DTCSmCPOuter = value
    End Sub
End Class
