''' <summary>
''' Returns the DBGCdlsCPs annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverE
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DBGCdlsCPs
    End Function
End Class
