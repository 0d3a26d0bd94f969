''' <summary>
''' Returns the Last's DIlIc, typed as the base AnnotationBase for callers.
''' </summary>
Friend NotInheritable Class kji
    Friend Shared Function apoq(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIlIc
    End Function
End Class
