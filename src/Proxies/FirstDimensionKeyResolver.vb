''' <summary>
''' Reads the annotation held in a Last's DATlEnd as an AnnotationBase.
''' </summary>
Friend NotInheritable Class FirstDimensionKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DATlEnd
    End Function
End Class
