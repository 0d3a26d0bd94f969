''' <summary>
''' Returns the Last's DCLTWlCornerY dimension typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class NegativeBoxKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTWlCornerY
    End Function
End Class
