''' <summary>
''' Returns the Insert's DTCSlAngle angular dimension, which MirroredRibbonHeadKnifeDimWriter
''' assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonHeadKnifeDimReader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DTCSlAngle
    End Function
End Class
