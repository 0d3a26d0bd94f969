''' <summary>
''' Reads the annotation held in a Last's DCTlxyCPp as an AnnotationBase.
''' </summary>
Friend NotInheritable Class FifthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTlxyCPp
    End Function
End Class
