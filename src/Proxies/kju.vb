''' <summary>
''' Returns the Last's DAQm, typed as AnnotationBase rather than AngularDimension.
''' </summary>
Friend NotInheritable Class kju
    Friend Shared Function appo(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAQm
    End Function
End Class
