''' <summary>
''' Stores a linear dimension in a Last's DCASTClaCPa, the slot that ArrowLayerResolverD reads back.
''' </summary>
Friend NotInheritable Class ArrowBuilderD
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTClaCPa = value
    End Sub
End Class
