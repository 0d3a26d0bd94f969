''' <summary>
''' Stores a linear dimension in a Last's DCASTClaCPp, the slot that ArrowLayerResolverC reads back.
''' </summary>
Friend NotInheritable Class ArrowBuilderC
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTClaCPp = value
    End Sub
End Class
