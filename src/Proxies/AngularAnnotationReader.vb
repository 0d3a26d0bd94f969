''' <summary>
''' Returns DTlxyCornerFilletRad as a base AnnotationBase; AngularAnnotationSetter stores a
''' RadialDimension there.
''' </summary>
Friend NotInheritable Class AngularAnnotationReader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTlxyCornerFilletRad
    End Function
End Class
