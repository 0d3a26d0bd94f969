''' <summary>
''' Returns the last's DTmxyCornerY, typed as the general AnnotationBase.
''' </summary>
Friend NotInheritable Class TwelfthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmxyCornerY
    End Function
End Class
