''' <summary>
''' Returns DCTlaxyCPa as AnnotationBase; TenthLeaderWriter stores a LinearDimension there.
''' </summary>
Friend NotInheritable Class TenthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTlaxyCPa
    End Function
End Class
