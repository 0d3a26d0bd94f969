''' <summary>
''' Returns the DCTmaxyCPa dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EighthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTmaxyCPa
    End Function
End Class
