''' <summary>
''' Returns the Last's DHlHf, typed as the base AnnotationBase rather than LinearDimension.
''' </summary>
Friend NotInheritable Class kiw
    Friend Shared Function apns(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHlHf
    End Function
End Class
