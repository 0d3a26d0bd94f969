''' <summary>
''' Returns DAMm from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension32Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAMm
    End Function
End Class
