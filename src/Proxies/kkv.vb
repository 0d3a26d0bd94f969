''' <summary>
''' Returns the Last's DAMl2, typed as AnnotationBase rather than AngularDimension.
''' </summary>
Friend NotInheritable Class kkv
    Friend Shared Function aprq(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAMl2
    End Function
End Class
