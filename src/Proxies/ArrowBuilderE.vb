''' <summary>
''' Stores a linear dimension in a Last's DMmRollHeight, the slot that ArrowLayerResolverE reads
''' back.
''' </summary>
Friend NotInheritable Class ArrowBuilderE
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DMmRollHeight = value
    End Sub
End Class
