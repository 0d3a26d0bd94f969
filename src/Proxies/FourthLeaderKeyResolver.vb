''' <summary>
''' Returns the Last's DCTmxyCPa typed as AnnotationBase; FourthLeaderWriter assigns it.
''' </summary>
Friend NotInheritable Class FourthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTmxyCPa
    End Function
End Class
