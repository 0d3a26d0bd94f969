''' <summary>
''' Returns the DBGCdmsCPi annotation stored on the given last.
''' </summary>
Friend NotInheritable Class CurveLayerResolverB
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DBGCdmsCPi
    End Function
End Class
