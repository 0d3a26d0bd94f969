''' <summary>
''' Returns DLastTopLateralOffset as an AnnotationBase, while RadialLeaderWriterD stores a
''' LinearDimension there, so callers must cast to reach dimension members.
''' </summary>
Friend NotInheritable Class RadialKeyResolverD
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLastTopLateralOffset
    End Function
End Class
