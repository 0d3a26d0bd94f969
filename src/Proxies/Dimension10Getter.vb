''' <summary>
''' Read returns DSagittalDistanceFromMPJ1S as AnnotationBase, so callers cast to LinearDimension to
''' use it.
''' </summary>
Friend NotInheritable Class Dimension10Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSagittalDistanceFromMPJ1S
    End Function
End Class
