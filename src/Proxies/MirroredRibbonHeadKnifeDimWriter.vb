''' <summary>
''' Assigns the Insert's DTCSlAngle angular dimension, which MirroredRibbonHeadKnifeDimReader
''' returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonHeadKnifeDimWriter
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DTCSlAngle = value
    End Sub
End Class
