''' <summary>
''' Returns DToeWallCurveExitAngleHl as the base AnnotationBase, so callers needing angular members
''' must cast it.
''' </summary>
Friend NotInheritable Class AngleDimensionReader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DToeWallCurveExitAngleHl
    End Function
End Class
