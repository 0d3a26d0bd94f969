''' <summary>
''' Returns DAHl from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension29Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHl
    End Function
End Class
