''' <summary>
''' Returns DLastTopGirth typed as AnnotationBase. LinearDimensionWriter fills that field with a
''' RadialDimension.
''' </summary>
Friend NotInheritable Class LinearDimensionTagSource
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLastTopGirth
    End Function
End Class
