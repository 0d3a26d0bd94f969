''' <summary>
''' Returns DAIl from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension31Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAIl
    End Function
End Class
