''' <summary>
''' Returns DInstepGirth as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension40Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DInstepGirth
    End Function
End Class
