''' <summary>
''' Returns the DCASTClaCPp dimension of a Last as an AnnotationBase; ArrowBuilderC writes this
''' slot.
''' </summary>
Friend NotInheritable Class ArrowLayerResolverC
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTClaCPp
    End Function
End Class
