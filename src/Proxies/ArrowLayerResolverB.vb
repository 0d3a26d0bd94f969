''' <summary>
''' Returns the DCASTClpCPa dimension of a Last as an AnnotationBase; ArrowBuilderB writes this
''' slot.
''' </summary>
Friend NotInheritable Class ArrowLayerResolverB
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTClpCPa
    End Function
End Class
