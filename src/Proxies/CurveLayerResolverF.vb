''' <summary>
''' Returns the DIGCmQzRatio annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverF
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCmQzRatio
    End Function
End Class
