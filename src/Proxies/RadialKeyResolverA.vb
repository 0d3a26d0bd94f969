''' <summary>
''' Returns DLastTopOffset as an AnnotationBase, while RadialLeaderWriterA stores a LinearDimension
''' there, so callers must cast to reach dimension members.
''' </summary>
Friend NotInheritable Class RadialKeyResolverA
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLastTopOffset
    End Function
End Class
