''' <summary>
''' Returns the DMmRollHeight dimension of a Last as an AnnotationBase; ArrowBuilderE writes this
''' slot.
''' </summary>
Friend NotInheritable Class ArrowLayerResolverE
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DMmRollHeight
    End Function
End Class
