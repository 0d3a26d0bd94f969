''' <summary>
''' Returns the DCTlxyCPa field of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class SixthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTlxyCPa
    End Function
End Class
