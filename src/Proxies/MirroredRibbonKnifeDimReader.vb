''' <summary>
''' Returns the Insert's DTCSmAngle angular dimension, which MirroredRibbonKnifeDimWriter assigns.
''' </summary>
Friend NotInheritable Class MirroredRibbonKnifeDimReader
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.AngularDimension
        Return o.DTCSmAngle
    End Function
End Class
