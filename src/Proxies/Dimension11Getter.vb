''' <summary>
''' Read returns DHeelSeatlength as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension11Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHeelSeatlength
    End Function
End Class
