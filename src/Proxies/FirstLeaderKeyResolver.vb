''' <summary>
''' Reads the annotation held in a Last's DCAlaxyCPp as an AnnotationBase.
''' </summary>
Friend NotInheritable Class FirstLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAlaxyCPp
    End Function
End Class
