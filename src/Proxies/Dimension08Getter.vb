''' <summary>
''' Read returns DThongGrooveWidth as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension08Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DThongGrooveWidth
    End Function
End Class
