''' <summary>
''' Returns the Last's DCHMxyCPa, typed as AnnotationBase for callers.
''' </summary>
Friend NotInheritable Class kjz
    Friend Shared Function appy(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHMxyCPa
    End Function
End Class
