''' <summary>
''' Returns DAPMcMm from a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class Dimension25Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAPMcMm
    End Function
End Class
