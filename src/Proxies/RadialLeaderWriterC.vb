''' <summary>
''' Stores a LinearDimension in DLastTopTransitionRatio, which RadialKeyResolverC hands back typed
''' as AnnotationBase.
''' </summary>
Friend NotInheritable Class RadialLeaderWriterC
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DLastTopTransitionRatio = value
    End Sub
End Class
