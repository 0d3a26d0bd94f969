''' <summary>
''' Returns the DCAplCPp property of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension21Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAplCPp
    End Function
End Class
