''' <summary>
''' Returns a Last's DCAlaxyCpa annotation, typed as AnnotationBase; SecondLeaderWriter sets it.
''' </summary>
Friend NotInheritable Class SecondLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAlaxyCpa
    End Function
End Class
