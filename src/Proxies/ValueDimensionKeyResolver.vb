''' <summary>
''' Returns the last's DToeWallCurveExitAngleVl, which ValueDimensionWriterB assigns.
''' </summary>
Friend NotInheritable Class ValueDimensionKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DToeWallCurveExitAngleVl
    End Function
End Class
