''' <summary>
''' Read returns DHeelWidth as AnnotationBase, while Dimension01Setter assigns it as a
''' LinearDimension.
''' </summary>
Friend NotInheritable Class Dimension01Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHeelWidth
    End Function
End Class
