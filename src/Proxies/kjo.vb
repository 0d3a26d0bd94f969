''' <summary>
''' Returns the Last's DPoffset, typed as the base AnnotationBase for callers.
''' </summary>
Friend NotInheritable Class kjo
    Friend Shared Function appc(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DPoffset
    End Function
End Class
