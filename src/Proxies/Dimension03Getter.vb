''' <summary>
''' Read returns DCAStWidth as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension03Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAStWidth
    End Function
End Class
