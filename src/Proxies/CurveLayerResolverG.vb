''' <summary>
''' Returns the DIGCmQzRatioC1Cm annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverG
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCmQzRatioC1Cm
    End Function
End Class
