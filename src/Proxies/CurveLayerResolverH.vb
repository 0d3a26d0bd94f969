''' <summary>
''' Returns the DIGClQzRatio annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverH
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGClQzRatio
    End Function
End Class
