''' <summary>
''' Returns DToeWallCurveExitAngleVm, the dimension TextBuilderA stores, as AnnotationBase.
''' </summary>
Friend NotInheritable Class TextLayerResolverA
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DToeWallCurveExitAngleVm
    End Function
End Class
