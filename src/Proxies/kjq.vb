''' <summary>
''' Returns the Last's DATl, typed as AnnotationBase rather than AngularDimension.
''' </summary>
Friend NotInheritable Class kjq
    Friend Shared Function appg(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DATl
    End Function
End Class
