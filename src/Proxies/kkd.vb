''' <summary>
''' Returns the Last's DCHlxyCPa, typed as AnnotationBase rather than LinearDimension.
''' </summary>
Friend NotInheritable Class kkd
    Friend Shared Function apqg(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHlxyCPa
    End Function
End Class
