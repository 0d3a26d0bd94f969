''' <summary>
''' Returns the Last's DHcHf, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kjm
    Friend Shared Function apoy(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHcHf
    End Function
End Class
