''' <summary>
''' Returns the Last's DCAmpxyCPp, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kkf
    Friend Shared Function apqk(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAmpxyCPp
    End Function
End Class
