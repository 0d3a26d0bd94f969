''' <summary>
''' Stores a LinearDimension in DLastTopLateralOffset, which RadialKeyResolverD hands back typed as
''' AnnotationBase.
''' </summary>
Friend NotInheritable Class RadialLeaderWriterD
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DLastTopLateralOffset = value
    End Sub
End Class
