''' <summary>
''' Returns the Last's DDorsalAngleAtIP annotation object typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class FirstValueDimensionKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DDorsalAngleAtIP
    End Function
End Class
