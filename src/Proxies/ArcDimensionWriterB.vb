''' <summary>
''' Stores a radial dimension in a Last's DChopToeAngle, the slot that ArcDimensionKeyResolverB
''' reads back.
''' </summary>
Friend NotInheritable Class ArcDimensionWriterB
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DChopToeAngle = value
    End Sub
End Class
