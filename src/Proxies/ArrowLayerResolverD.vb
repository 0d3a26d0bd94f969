''' <summary>
''' Returns the DCASTClaCPa dimension of a Last as an AnnotationBase; ArrowBuilderD writes this
''' slot.
''' </summary>
Friend NotInheritable Class ArrowLayerResolverD
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTClaCPa
    End Function
End Class
