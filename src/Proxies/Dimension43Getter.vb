''' <summary>
''' Returns DAnkleTopGirth as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension43Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAnkleTopGirth
    End Function
End Class
