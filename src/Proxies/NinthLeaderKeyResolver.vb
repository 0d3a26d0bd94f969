''' <summary>
''' Returns the Last's DCTlaxyCPp dimension typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class NinthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTlaxyCPp
    End Function
End Class
