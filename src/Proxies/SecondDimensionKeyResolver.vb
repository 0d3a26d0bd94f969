''' <summary>
''' Returns a Last's DLastTopSwingAngle annotation, typed as AnnotationBase; SecondDimensionWriter
''' sets it.
''' </summary>
Friend NotInheritable Class SecondDimensionKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLastTopSwingAngle
    End Function
End Class
