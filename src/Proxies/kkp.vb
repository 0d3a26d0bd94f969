''' <summary>
''' Returns the Last's DCAlpxyCPa, typed as AnnotationBase rather than LinearDimension.
''' </summary>
Friend NotInheritable Class kkp
    Friend Shared Function apre(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAlpxyCPa
    End Function
End Class
