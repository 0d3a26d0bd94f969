''' <summary>
''' Returns DArchGirth as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension42Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DArchGirth
    End Function
End Class
