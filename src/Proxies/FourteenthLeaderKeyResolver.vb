''' <summary>
''' Returns the Last's DTlxyCornerY typed as AnnotationBase; FourteenthLeaderWriter sets the same
''' member.
''' </summary>
Friend NotInheritable Class FourteenthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTlxyCornerY
    End Function
End Class
