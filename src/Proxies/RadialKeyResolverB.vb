''' <summary>
''' Returns DLastTopWidth as an AnnotationBase, while RadialLeaderWriterB stores a LinearDimension
''' there, so callers must cast to reach dimension members.
''' </summary>
Friend NotInheritable Class RadialKeyResolverB
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLastTopWidth
    End Function
End Class
