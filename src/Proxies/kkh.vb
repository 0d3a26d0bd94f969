''' <summary>
''' Returns the Last's DCAmpxyCPa, typed as AnnotationBase for callers.
''' </summary>
Friend NotInheritable Class kkh
    Friend Shared Function apqo(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAmpxyCPa
    End Function
End Class
