''' <summary>
''' Returns the Last's DCAmaxyCPp, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kkj
    Friend Shared Function apqs(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAmaxyCPp
    End Function
End Class
