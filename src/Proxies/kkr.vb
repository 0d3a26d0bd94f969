''' <summary>
''' Returns the Last's DAMm2, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kkr
    Friend Shared Function apri(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAMm2
    End Function
End Class
