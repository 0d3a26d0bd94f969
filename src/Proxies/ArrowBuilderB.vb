''' <summary>
''' Stores a linear dimension in a Last's DCASTClpCPa, the slot that ArrowLayerResolverB reads back.
''' </summary>
Friend NotInheritable Class ArrowBuilderB
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTClpCPa = value
    End Sub
End Class
