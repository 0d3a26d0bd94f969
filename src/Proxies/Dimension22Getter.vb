''' <summary>
''' Returns the DCAplCPa property of a Last as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension22Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAplCPa
    End Function
End Class
