''' <summary>
''' Read returns DCAStForwardOffset as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension05Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAStForwardOffset
    End Function
End Class
