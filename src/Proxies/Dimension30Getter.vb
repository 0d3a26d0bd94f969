''' <summary>
''' Returns DAIm from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension30Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAIm
    End Function
End Class
