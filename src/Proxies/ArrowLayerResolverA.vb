''' <summary>
''' Returns the DCASTClpCPp dimension of a Last as an AnnotationBase; ArrowBuilderA writes this
''' slot.
''' </summary>
Friend NotInheritable Class ArrowLayerResolverA
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTClpCPp
    End Function
End Class
