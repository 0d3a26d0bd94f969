''' <summary>
''' Read returns DCApxzCPa as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension18Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCApxzCPa
    End Function
End Class
