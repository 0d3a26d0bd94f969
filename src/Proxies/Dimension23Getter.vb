''' <summary>
''' Returns DHmHf from a Last, typed only as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension23Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHmHf
    End Function
End Class
