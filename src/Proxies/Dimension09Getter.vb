''' <summary>
''' Read returns DFrontalDistanceFromCentralAxis as AnnotationBase, so callers cast to
''' LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension09Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DFrontalDistanceFromCentralAxis
    End Function
End Class
