''' <summary>
''' Returns DMlxyArcRad as AnnotationBase; TextLeaderWriterE stores a RadialDimension there.
''' </summary>
Friend NotInheritable Class TextKeyResolverE
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DMlxyArcRad
    End Function
End Class
