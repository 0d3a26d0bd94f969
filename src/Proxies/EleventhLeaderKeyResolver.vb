''' <summary>
''' Reads the annotation held in a Last's DTmxyCornerX as an AnnotationBase.
''' </summary>
Friend NotInheritable Class EleventhLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmxyCornerX
    End Function
End Class
