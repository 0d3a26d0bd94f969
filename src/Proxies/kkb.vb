''' <summary>
''' Returns the Last's DCHlxyCPp, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kkb
    Friend Shared Function apqc(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHlxyCPp
    End Function
End Class
