''' <summary>
''' Returns the DBGCdlsCPi annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverD
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DBGCdlsCPi
    End Function
End Class
