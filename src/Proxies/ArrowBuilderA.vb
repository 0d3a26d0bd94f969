''' <summary>
''' Stores a linear dimension in a Last's DCASTClpCPp, the slot that ArrowLayerResolverA reads back.
''' </summary>
Friend NotInheritable Class ArrowBuilderA
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTClpCPp = value
    End Sub
End Class
