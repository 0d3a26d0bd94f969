''' <summary>
''' Returns DLastTopTransitionRatio as an AnnotationBase, while RadialLeaderWriterC stores a
''' LinearDimension there, so callers must cast to reach dimension members.
''' </summary>
Friend NotInheritable Class RadialKeyResolverC
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLastTopTransitionRatio
    End Function
End Class
