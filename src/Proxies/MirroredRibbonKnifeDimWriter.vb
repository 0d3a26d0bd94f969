''' <summary>
''' Assigns the Insert's DTCSmAngle angular dimension, which MirroredRibbonKnifeDimReader returns.
''' </summary>
Friend NotInheritable Class MirroredRibbonKnifeDimWriter
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DTCSmAngle = value
    End Sub
End Class
