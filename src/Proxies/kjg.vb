''' <summary>
''' Returns the Last's DTmTmc, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kjg
    Friend Shared Function apom(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmTmc
    End Function
End Class
