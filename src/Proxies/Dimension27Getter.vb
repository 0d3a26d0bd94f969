''' <summary>
''' Returns DAPTcTm from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension27Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAPTcTm
    End Function
End Class
