''' <summary>
''' Returns the Last's DAQl, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kjs
    Friend Shared Function appk(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAQl
    End Function
End Class
