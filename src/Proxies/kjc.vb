''' <summary>
''' Returns the Last's DBallWidth, typed as the base AnnotationBase for callers.
''' </summary>
Friend NotInheritable Class kjc
    Friend Shared Function apoe(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DBallWidth
    End Function
End Class
