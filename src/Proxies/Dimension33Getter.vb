''' <summary>
''' Returns DAMl from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension33Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAMl
    End Function
End Class
