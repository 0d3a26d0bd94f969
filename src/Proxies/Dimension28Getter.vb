''' <summary>
''' Returns DAHm from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension28Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHm
    End Function
End Class
