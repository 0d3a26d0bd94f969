''' <summary>
''' Returns DMmxyArcRad as AnnotationBase; TextLeaderWriterC stores a RadialDimension there.
''' </summary>
Friend NotInheritable Class TextKeyResolverC
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DMmxyArcRad
    End Function
End Class
