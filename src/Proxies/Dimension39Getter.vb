''' <summary>
''' Returns DBallGirth as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension39Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DBallGirth
    End Function
End Class
