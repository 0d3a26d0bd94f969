''' <summary>
''' Read returns DHeelSeatDrop as AnnotationBase, so callers cast to LinearDimension to use it.
''' </summary>
Friend NotInheritable Class Dimension16Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHeelSeatDrop
    End Function
End Class
