''' <summary>
''' Returns DArchLength as AnnotationBase; TextLeaderWriterA stores a RadialDimension there.
''' </summary>
Friend NotInheritable Class TextKeyResolverA
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DArchLength
    End Function
End Class
