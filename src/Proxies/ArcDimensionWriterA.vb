''' <summary>
''' Stores a radial dimension in a Last's DChopToeDistance, the slot that ArcDimensionKeyResolverA
''' reads back.
''' </summary>
Friend NotInheritable Class ArcDimensionWriterA
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DChopToeDistance = value
    End Sub
End Class
