''' <summary>
''' Returns the Last's DCTmaxyCPp annotation, typed as AnnotationBase; SeventhLeaderWriter sets it.
''' </summary>
Friend NotInheritable Class SeventhLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTmaxyCPp
    End Function
End Class
