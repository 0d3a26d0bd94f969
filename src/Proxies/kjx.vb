''' <summary>
''' Returns the Last's DCHMxyCPp, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kjx
    Friend Shared Function appu(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHMxyCPp
    End Function
End Class
