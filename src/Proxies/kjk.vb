''' <summary>
''' Returns the Last's DImIc, typed as AnnotationBase rather than LinearDimension.
''' </summary>
Friend NotInheritable Class kjk
    Friend Shared Function apou(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DImIc
    End Function
End Class
