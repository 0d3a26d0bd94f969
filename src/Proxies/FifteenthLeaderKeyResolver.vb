''' <summary>
''' Reads the annotation held in a Last's DCLTWmCornerX as an AnnotationBase.
''' </summary>
Friend NotInheritable Class FifteenthLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTWmCornerX
    End Function
End Class
