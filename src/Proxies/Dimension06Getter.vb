''' <summary>
''' Read returns DCAStMedialOffset as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension06Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAStMedialOffset
    End Function
End Class
