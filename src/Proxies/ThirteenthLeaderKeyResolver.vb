''' <summary>
''' Returns DTlxyCornerX as AnnotationBase; ThirteenthLeaderWriter stores a LinearDimension there.
''' </summary>
Friend NotInheritable Class ThirteenthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTlxyCornerX
    End Function
End Class
