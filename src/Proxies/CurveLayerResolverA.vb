''' <summary>
''' Returns the DMlRollHeight annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverA
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DMlRollHeight
    End Function
End Class
