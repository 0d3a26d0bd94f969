''' <summary>
''' Stores a RadialDimension in DTlxyCornerFilletRad, which AngularAnnotationReader returns as an
''' AnnotationBase.
''' </summary>
Friend NotInheritable Class AngularAnnotationSetter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTlxyCornerFilletRad = value
    End Sub
End Class
