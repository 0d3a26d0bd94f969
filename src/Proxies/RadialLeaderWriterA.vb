''' <summary>
''' Stores a LinearDimension in DLastTopOffset, which RadialKeyResolverA hands back typed as its
''' base class AnnotationBase.
''' </summary>
Friend NotInheritable Class RadialLeaderWriterA
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DLastTopOffset = value
    End Sub
End Class
