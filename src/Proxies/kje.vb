''' <summary>
''' Returns the Last's DTlTlc, typed as AnnotationBase rather than LinearDimension.
''' </summary>
Friend NotInheritable Class kje
    Friend Shared Function apoi(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTlTlc
    End Function
End Class
