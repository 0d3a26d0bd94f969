''' <summary>
''' Returns DATm from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension34Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DATm
    End Function
End Class
