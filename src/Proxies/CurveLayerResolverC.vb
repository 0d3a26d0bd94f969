''' <summary>
''' Returns the DBGCdmsCPs annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverC
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DBGCdmsCPs
    End Function
End Class
