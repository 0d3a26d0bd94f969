''' <summary>
''' Returns DWidthIndex as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension37Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWidthIndex
    End Function
End Class
