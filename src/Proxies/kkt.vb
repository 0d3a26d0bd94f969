''' <summary>
''' Returns the Last's DATmEnd, typed as AnnotationBase for callers.
''' </summary>
Friend NotInheritable Class kkt
    Friend Shared Function aprm(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DATmEnd
    End Function
End Class
