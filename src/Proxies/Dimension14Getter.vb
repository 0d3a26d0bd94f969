''' <summary>
''' Read returns DOTc as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension14Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DOTc
    End Function
End Class
