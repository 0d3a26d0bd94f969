''' <summary>
''' Stores a RadialDimension, not a linear one, in DLastTopGirth of the given Last.
''' </summary>
Friend NotInheritable Class LinearDimensionWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DLastTopGirth = value
    End Sub
End Class
