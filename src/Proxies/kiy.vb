''' <summary>
''' Returns the Last's DMlMlc, typed as the base AnnotationBase for callers.
''' </summary>
Friend NotInheritable Class kiy
    Friend Shared Function apnw(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DMlMlc
    End Function
End Class
