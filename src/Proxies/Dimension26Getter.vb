''' <summary>
''' Returns DAPOMf from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension26Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAPOMf
    End Function
End Class
