''' <summary>
''' Returns DLength as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension38Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLength
    End Function
End Class
