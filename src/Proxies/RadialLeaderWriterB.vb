''' <summary>
''' Stores a LinearDimension in DLastTopWidth, which RadialKeyResolverB hands back typed as its base
''' class AnnotationBase.
''' </summary>
Friend NotInheritable Class RadialLeaderWriterB
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DLastTopWidth = value
    End Sub
End Class
