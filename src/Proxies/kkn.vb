''' <summary>
''' Returns the Last's DCAlpxyCPp, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kkn
    Friend Shared Function apra(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAlpxyCPp
    End Function
End Class
